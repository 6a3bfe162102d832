/*
 * Wraps the group type lookup as an awaitable call: GetLightAsync builds a GroupTypeLightQuery
 * from its arguments and returns whatever list the query executor produces, typed as IEnumerable.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.GroupTypes
{
    public class GroupTypeService : IGroupTypeService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        public GroupTypeService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }
        /// <summary>
        /// The arguments are copied into the query without validation; null or empty values reach
        /// the interactor as given.
        /// </summary>
        public async Task<IEnumerable<CW_GroupTypeLight>> GetLightAsync(string documentTitle, string id)
        {
            var result = await m_queryExecutor.HandleAsync(new GroupTypeLightQuery
            {
                DocumentTitle = documentTitle,
                Id = id
            });

            return result;
        }
    }
}
