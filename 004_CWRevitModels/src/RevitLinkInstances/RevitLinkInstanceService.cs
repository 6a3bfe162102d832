/*
 * Gives callers an async lookup of Revit link instances by document title and id. It wraps both in
 * a RevitLinkInstanceQuery, awaits the query executor for a List, and returns it typed as an
 * IEnumerable.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.RevitLinkInstances
{
    public class RevitLinkInstanceService : IRevitLinkInstanceService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        // @constructor
        public RevitLinkInstanceService(IQueryExecutor queryExecutor,
                                        ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        /// <summary>
        /// Asks the executor for a List of CW_RevitLinkInstance and returns that same list
        /// instance, or null if the executor yields null, with no copying or filtering in between.
        /// </summary>
        public async Task<IEnumerable<CW_RevitLinkInstance>> GetAsync(string documentTitle, string id)
        {
            List<CW_RevitLinkInstance> result = await m_queryExecutor.HandleAsync<List<CW_RevitLinkInstance>>(
                new RevitLinkInstanceQuery
                {
                    DocumentTitle = documentTitle,
                    Id = id
                }
            );

            return result;
        }
    }
}
