/*
 * Sends the request batch to IGroupRevitInteractor.Post and turns the returned responses into a
 * list.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Groups
{
    public class CreateGroupQueryHandler : IQueryHandler<CreateGroupQuery, List<CreateGroupResponse>>
    {
        private readonly IGroupRevitInteractor m_groupRevitInteractor;

        public CreateGroupQueryHandler(
            IGroupRevitInteractor groupRevitInteractor)
        {
            m_groupRevitInteractor = groupRevitInteractor;
        }

        public List<CreateGroupResponse> Handle(CreateGroupQuery query)
        {
            // The requests are passed through without being copied or enumerated here.
            var groups = m_groupRevitInteractor.Post(query.Requests);

            // Null responses stay null.
            return groups?.ToList();
        }
    }
}
