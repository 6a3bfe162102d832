/*
 * Holds the handlers that narrow a set of element unique ids to those matching a room or a space
 * number. It also holds SpatialElementLightQuery, the query type that
 * SpatialElementLightQueryHandler answers. Both filter handlers pass the document title, id
 * sequence and number to the spatial element interactor without changes and copy the ids it
 * returns into a list.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// FilterElementsByRoomNumberQuery Handler
    /// </summary>
    public class FilterElementsByRoomNumberQueryHandler : IQueryHandler<FilterElementsByRoomNumberQuery, List<string>>
    {
        private readonly ISpatialElementRevitInteractor m_spatialElementRevitInteractor;

        public FilterElementsByRoomNumberQueryHandler(ISpatialElementRevitInteractor spatialElementRevitInteractor)
        {
            m_spatialElementRevitInteractor = spatialElementRevitInteractor;
        }

        public List<string> Handle(FilterElementsByRoomNumberQuery query)
        {
            // ElementIds is handed over as given and is neither enumerated nor copied here. A
            // deferred sequence runs only when the interactor reads it.
            var elIds =
                m_spatialElementRevitInteractor.FilterElementByRoomNumber(query.DocumentTitle, query.ElementIds,
                    query.Number);
            return elIds?.ToList();
        }
    }

    /// <summary>
    /// Carries a document title and a spatial element unique id for the light model lookup; it has
    /// no filter fields.
    /// </summary>
    public class SpatialElementLightQuery : IQuery<List<RevitInteractionContracts.LightModels.CW_SpatialElementLight>>
    {

        /// <summary>
        /// Active document title.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Spatial element unique id.
        /// </summary>
        public string UniqueId { get; set; }
    }

    /// <summary>
    /// FilterElementsBySpaceNumberQuery Handler
    /// </summary>
    public class FilterElementsBySpaceNumberQueryHandler : IQueryHandler<FilterElementsBySpaceNumberQuery, List<string>>
    {
        private readonly ISpatialElementRevitInteractor m_spatialElementRevitInteractor;

        public FilterElementsBySpaceNumberQueryHandler(ISpatialElementRevitInteractor spatialElementRevitInteractor)
        {
            m_spatialElementRevitInteractor = spatialElementRevitInteractor;
        }

        public List<string> Handle(FilterElementsBySpaceNumberQuery query)
        {
            var elIds =
                m_spatialElementRevitInteractor.FilterElementBySpaceNumber(query.DocumentTitle, query.ElementIds,
                    query.Number);
            // Returns null when the interactor does; otherwise returns a new list holding the
            // matching ids.
            return elIds?.ToList();
        }
    }
}
