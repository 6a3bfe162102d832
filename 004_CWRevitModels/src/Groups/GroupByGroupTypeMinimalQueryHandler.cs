/*
 * Answers the minimal group-type lookup through IGroupRevitInteractor.GetByGroupTypeMinimal,
 * mirroring the light handler except for the item type.
 */
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Groups
{
    public class GroupByGroupTypeMinimalQueryHandler : IQueryHandler<GroupByGroupTypeMinimalQuery, List<CW_GroupMinimal>>
    {
        private readonly IGroupRevitInteractor m_groupRevitInteractor;

        public GroupByGroupTypeMinimalQueryHandler(
            IGroupRevitInteractor groupRevitInteractor)
        {
            m_groupRevitInteractor = groupRevitInteractor;
        }

        public List<CW_GroupMinimal> Handle(GroupByGroupTypeMinimalQuery query)
        {
            var groups = m_groupRevitInteractor.GetByGroupTypeMinimal(query.DocumentTitle, query.Id);

            // ToList runs the interactor's sequence inside Handle; a null sequence is returned as
            // null.
            return groups?.ToList();
        }
    }
}
