/*
 * Answers GroupLightQuery via IGroupRevitInteractor.GetLight, while the group-type handlers call
 * GetByGroupTypeLight or GetByGroupTypeMinimal on the same interactor.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Groups
{
    public class GroupLightQueryHandler : IQueryHandler<GroupLightQuery, List<CW_GroupLight>>
    {
        private readonly IGroupRevitInteractor m_groupRevitInteractor;

        public GroupLightQueryHandler(
            IGroupRevitInteractor groupRevitInteractor)
        {
            m_groupRevitInteractor = groupRevitInteractor;
        }

        public List<CW_GroupLight> Handle(GroupLightQuery query)
        {
            var groups = m_groupRevitInteractor.GetLight(query.DocumentTitle, query.Id);

            // Null passes through; otherwise the sequence is copied into a list.
            return groups?.ToList();
        }
    }
}
