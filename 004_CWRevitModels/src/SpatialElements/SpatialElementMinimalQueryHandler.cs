/*
 * Defines the query for minimal spatial element models and its handler. The handler forwards the
 * document title and unique id to the interactor's GetMinimal and returns the result as a list.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.SpatialElements
{

    /// <summary>
    /// SpatialElementMinimalQuery Handler
    /// </summary>
    public class SpatialElementMinimalQueryHandler : IQueryHandler<SpatialElementMinimalQuery, List<CW_SpatialElementMinimal>>
    {
        private readonly ISpatialElementRevitInteractor m_spatialElementRevitInteractor;

        public SpatialElementMinimalQueryHandler(ISpatialElementRevitInteractor spatialElementRevitInteractor)
        {
            m_spatialElementRevitInteractor = spatialElementRevitInteractor;
        }

        public List<CW_SpatialElementMinimal> Handle(SpatialElementMinimalQuery query)
        {
            // The query's UniqueId becomes GetMinimal's second argument; the service fills that
            // field from its own id parameter.
            var instances = m_spatialElementRevitInteractor.GetMinimal(query.DocumentTitle, query.UniqueId);

            // Null passes through as null; otherwise ToList copies the sequence.
            return instances?.ToList();
        }
    }

    /// <summary>
    /// SpatialElementMinimalQuery
    /// </summary>
    public class SpatialElementMinimalQuery : IQuery<List<CW_SpatialElementMinimal>>
    {

        /// <summary>
        /// Active document documentTitle.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Document's unique id.
        /// </summary>
        public string UniqueId { get; set; }
    }
}
