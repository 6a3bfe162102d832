/*
 * Answers SpatialElementLightQuery by passing its document title and unique id to the spatial
 * element interactor's Get method and returning the light models it yields.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// SpatialElementLightQueryHandler Handler
    /// </summary>
    public class
        SpatialElementLightQueryHandler : IQueryHandler<SpatialElementLightQuery, List<CW_SpatialElementLight>>
    {
        private readonly ISpatialElementRevitInteractor m_spatialElementRevitInteractor;

        public SpatialElementLightQueryHandler(ISpatialElementRevitInteractor spatialElementRevitInteractor)
        {
            m_spatialElementRevitInteractor = spatialElementRevitInteractor;
        }

        public List<CW_SpatialElementLight> Handle(SpatialElementLightQuery query)
        {
            var elements =
                m_spatialElementRevitInteractor.Get(query.DocumentTitle, query.UniqueId);

            // A null sequence is returned as null; any other sequence is enumerated here and
            // copied into a new list.
            return elements?.ToList();
        }
    }
}
