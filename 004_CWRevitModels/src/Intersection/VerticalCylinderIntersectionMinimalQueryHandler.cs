using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Intersection
{
    /// <summary>
    /// Same pattern as the other shape handlers; height and radius are sent in the interactor's
    /// order.
    /// </summary>
    public class VerticalCylinderIntersectionMinimalQueryHandler : IQueryHandler<VerticalCylinderIntersectionMinimalQuery, List<CW_ElementMinimal>>
    {
        private readonly IIntersectionRevitInteractor m_intersectionRevitInteractor;

        public VerticalCylinderIntersectionMinimalQueryHandler(
            IIntersectionRevitInteractor intersectionRevitInteractor)
        {
            m_intersectionRevitInteractor = intersectionRevitInteractor;
        }

        public List<CW_ElementMinimal> Handle(VerticalCylinderIntersectionMinimalQuery query)
        {
            // Height and Radius are both doubles: the interactor takes the height first.
            var elements = m_intersectionRevitInteractor.GetVerticalCylinderIntersectingElementsMinimal(
                query.DocumentTitles,
                query.CategoryNames,
                query.Filters,
                query.BasePoint,
                query.Height,
                query.Radius);

            // Null stays null; otherwise the sequence is copied into a list so the executor gets
            // the declared type.
            return elements?.ToList();
        }
    }
}
