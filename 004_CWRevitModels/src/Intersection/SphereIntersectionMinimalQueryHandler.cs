/*
 * Answers SphereIntersectionMinimalQuery by forwarding its five fields to
 * GetSphereIntersectingElementsMinimal and copying the result into a list.
 */
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Intersection
{
    public class SphereIntersectionMinimalQueryHandler : IQueryHandler<SphereIntersectionMinimalQuery, List<CW_ElementMinimal>>
    {
        private readonly IIntersectionRevitInteractor m_intersectionRevitInteractor;

        public SphereIntersectionMinimalQueryHandler(
            IIntersectionRevitInteractor intersectionRevitInteractor)
        {
            m_intersectionRevitInteractor = intersectionRevitInteractor;
        }

        public List<CW_ElementMinimal> Handle(SphereIntersectionMinimalQuery query)
        {
            // The three restriction sets lead in the same order as in the box handler, followed by
            // the center and radius that define the sphere.
            var elements = m_intersectionRevitInteractor.GetSphereIntersectingElementsMinimal(
               query.DocumentTitles,
               query.CategoryNames,
               query.Filters,
               query.CenterPoint,
               query.Radius);

            // A null from the interactor is returned unchanged.
            return elements?.ToList();
        }
    }
}
