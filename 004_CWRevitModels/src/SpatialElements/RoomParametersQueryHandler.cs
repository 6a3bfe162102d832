/*
 * Answers RoomParametersQuery with the room parameters that the spatial element interactor reports
 * for the named document, turned into a list.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// RoomParametersQueryHandler Handler
    /// </summary>
    public class RoomParametersQueryHandler : IQueryHandler<RoomParametersQuery, List<CW_Parameter>>
    {
        private readonly RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor
            m_spatialElementRevitInteractor;

        public RoomParametersQueryHandler(
            RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor spatialElementRevitInteractor)
        {
            m_spatialElementRevitInteractor = spatialElementRevitInteractor;
        }

        public List<CW_Parameter> Handle(RoomParametersQuery query)
        {
            var pars =
                m_spatialElementRevitInteractor.GetRoomParameters(query.DocumentTitle);
            // The null-conditional turns a null from the interactor into a null result instead of
            // an exception; otherwise ToList makes a new list.
            return pars?.ToList();
        }
    }
}
