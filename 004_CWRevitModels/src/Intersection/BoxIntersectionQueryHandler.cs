/*
 * Answers BoxIntersectionQuery by forwarding all eight fields to GetBoxIntersectingElementsMinimal
 * and listing the result.
 */
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Intersection
{
    public class BoxIntersectionQueryHandler : IQueryHandler<BoxIntersectionQuery, List<CW_ElementMinimal>>
    {
        private readonly IIntersectionRevitInteractor m_intersectionRevitInteractor;

        public BoxIntersectionQueryHandler(
            IIntersectionRevitInteractor intersectionRevitInteractor)
        {
            m_intersectionRevitInteractor = intersectionRevitInteractor;
        }

        public List<CW_ElementMinimal> Handle(BoxIntersectionQuery query)
        {
            // Length, width, height and rotation are all doubles, so the compiler cannot catch a
            // swapped argument; this order must match the interactor's parameter order.
            var elements = m_intersectionRevitInteractor.GetBoxIntersectingElementsMinimal(
                query.DocumentTitles,
                query.CategoryNames,
                query.Filters,
                query.BasePoint,
                query.Length,
                query.Width,
                query.Height,
                query.BoxRotation);

            // A null result stays null.
            return elements?.ToList();
        }
    }
}
