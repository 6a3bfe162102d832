/*
 * Answers GroupTypeLightQuery by handing the title and id to IGroupTypeRevitInteractor.GetLight
 * and copying the returned sequence into a list.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.GroupTypes
{
    public class GroupTypeLightQueryHandler : IQueryHandler<GroupTypeLightQuery, List<CW_GroupTypeLight>>
    {
        private readonly IGroupTypeRevitInteractor m_groupTypeRevitInteractor;

        public GroupTypeLightQueryHandler(
            IGroupTypeRevitInteractor groupTypeRevitInteractor)
        {
            m_groupTypeRevitInteractor = groupTypeRevitInteractor;
        }

        public List<CW_GroupTypeLight> Handle(GroupTypeLightQuery query)
        {
            var groupTypes = m_groupTypeRevitInteractor.GetLight(query.DocumentTitle, query.Id);

            // A null sequence yields null, not an empty list, so callers must check for it.
            return groupTypes?.ToList();
        }
    }
}
