/*
 * Answers ElementIntersectionQuery by calling GetElementIntersectionFilter with the three
 * restriction sets and the id, then listing the result.
 */
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Intersection
{
    public class ElementIntersectionQueryHandler : IQueryHandler<ElementIntersectionQuery, List<CW_ElementMinimal>>
    {
        private readonly IIntersectionRevitInteractor m_intersectionRevitInteractor;

        public ElementIntersectionQueryHandler(
            IIntersectionRevitInteractor intersectionRevitInteractor)
        {
            m_intersectionRevitInteractor = intersectionRevitInteractor;
        }

        public List<CW_ElementMinimal> Handle(ElementIntersectionQuery query)
        {
            // Category names come before filters here, the reverse of the filter interactor's
            // argument order, so the two call shapes are not interchangeable.
            var elements = m_intersectionRevitInteractor.GetElementIntersectionFilter(
                query.DocumentTitles,
                query.CategoryNames,
                query.Filters,
                query.Id);

            // Null stays null.
            return elements?.ToList();
        }
    }
}
