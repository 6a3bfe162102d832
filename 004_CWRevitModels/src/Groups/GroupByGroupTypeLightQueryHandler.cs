/*
 * Looks up the groups of one group type by passing the title and id to GetByGroupTypeLight, then
 * copying the sequence into a list.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Groups
{
    public class GroupByGroupTypeLightQueryHandler : IQueryHandler<GroupByGroupTypeLightQuery, List<CW_GroupLight>>
    {
        private readonly IGroupRevitInteractor m_groupRevitInteractor;

        public GroupByGroupTypeLightQueryHandler(
            IGroupRevitInteractor groupRevitInteractor)
        {
            m_groupRevitInteractor = groupRevitInteractor;
        }

        public List<CW_GroupLight> Handle(GroupByGroupTypeLightQuery query)
        {
            var groups = m_groupRevitInteractor.GetByGroupTypeLight(query.DocumentTitle, query.Id);

            // If the interactor returns null, Handle returns null instead of an empty list.
            return groups?.ToList();
        }
    }
}
