/*
 * Gives callers an async way to read a document's project information. It wraps the title in a
 * ProjectInfoQuery, awaits the query executor and returns the result unchanged.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using System.Threading.Tasks;

namespace CW_Revit.Models.ProjectInfo
{
    public class ProjectInfoService : IProjectInfoService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        // @constructor
        public ProjectInfoService(IQueryExecutor queryExecutor,
                                  ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }


        public async Task<CW_ProjectInfo> GetAsync(string documentTitle)
        {
            // The type argument CW_ProjectInfo matches the result type that ProjectInfoQuery
            // declares. A null result passes straight through.
            CW_ProjectInfo result = await m_queryExecutor.HandleAsync<CW_ProjectInfo>(
                new ProjectInfoQuery
                {
                    DocumentTitle = documentTitle
                }
            );

            return result;
        }
    }
}
