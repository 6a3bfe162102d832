using RevitInteractionContracts.Query;
using RevitInteractionContracts.Response;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Moves each requested element to its new location.
    /// </summary>
    public class MoveElementQueryHandler : IQueryHandler<MoveElementQuery, List<MoveElementResponse>>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public MoveElementQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public List<MoveElementResponse> Handle(MoveElementQuery query)
        {
            // One move and one response per request, in the requests' order.
            return query.Requests
                .Select(request => new MoveElementResponse
                {
                    Element = m_elementRevitInteractor.Move(request.UniqueId, request.Location)
                })
                .ToList();
        }
    }
}
