/*
 * Offers four awaitable group operations. Each builds one query object from its arguments and
 * awaits the query executor: creation from a request batch, lookup by id, and lookup by group type
 * in light and minimal form. No method inspects or copies the result; the executor's list, or
 * null, is returned as IEnumerable.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.Groups
{
    public class GroupService : IGroupService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        public GroupService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        /// <summary>
        /// Group creation also goes through the query executor because CreateGroupQuery is declared
        /// as an IQuery whose answer is a response list.
        /// </summary>
        public async Task<IEnumerable<CreateGroupResponse>> PostAsync(IEnumerable<CreateGroupRequest> requests)
        {
            var result = await m_queryExecutor.HandleAsync(new CreateGroupQuery
            {
                Requests = requests,
            });

            return result;
        }

        public async Task<IEnumerable<CW_GroupLight>> GetLightAsync(string documentTitle, string id)
        {
            var result = await m_queryExecutor.HandleAsync(new GroupLightQuery
            {
                DocumentTitle = documentTitle,
                Id = id
            });

            return result;
        }

        public async Task<IEnumerable<CW_GroupLight>> GetByGroupTypeLightAsync(string documentTitle, string id)
        {
            var result = await m_queryExecutor.HandleAsync(new GroupByGroupTypeLightQuery
            {
                DocumentTitle = documentTitle,
                Id = id
            });

            return result;
        }

        /// <summary>
        /// The groupId argument is stored in the query's Id property, the same slot that
        /// GetByGroupTypeLightAsync fills from its id argument.
        /// </summary>
        public async Task<IEnumerable<CW_GroupMinimal>> GetByGroupTypeMinimalAsync(string documentTitle, string groupId)
        {
            var result = await m_queryExecutor.HandleAsync(new GroupByGroupTypeMinimalQuery
            {
                DocumentTitle = documentTitle,
                Id = groupId
            });

            return result;
        }
    }
}
