/*
 * Gives callers async level lookups by wrapping each request in a query object and awaiting the
 * query executor. Each method builds exactly one query and passes, as HandleAsync's type argument,
 * the result type that query declares through IQuery<T>. The awaited value is returned unchanged,
 * so null results reach the caller as is. The service holds no state beyond its two injected
 * executors.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.Levels
{
    public class LevelService : ILevelService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        // @constructor
        public LevelService(IQueryExecutor queryExecutor,
                            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }


        /// <summary>
        /// HandleAsync is given List&lt;CW_Level&gt;, the type LevelQuery declares as its result.
        /// The List is returned typed as IEnumerable.
        /// </summary>
        public async Task<IEnumerable<CW_Level>> GetAsync(string documentTitle, string uniqueId)
        {
            List<CW_Level> result = await m_queryExecutor.HandleAsync<List<CW_Level>>(
                new LevelQuery
                {
                    UniqueId = uniqueId,
                    DocumentTitle = documentTitle
                }
            );
            return result;
        }


        public async Task<int> GetElementLevelIdAsync(string documentTitle, string uniqueId)
        {
            // Returns the int unchanged, with no mapping of a missing-level value.
            int result = await m_queryExecutor.HandleAsync<int>(
                new ElementLevelIdQuery
                {
                    DocumentTitle = documentTitle,
                    UniqueId = uniqueId
                }
            );

            return result;
        }

        /// <summary>
        /// The id argument goes into the query's UniqueId property, which the handler passes to the
        /// interactor as the element's unique id.
        /// </summary>
        public async Task<CW_LevelLight> GetElementLevelInCurrentDocumentLightAsync(string documentTitle, string id)
        {
            CW_LevelLight result = await m_queryExecutor.HandleAsync<CW_LevelLight>(
                new ElementLevelInCurrentDocumentLightQuery
                {
                    DocumentTitle = documentTitle,
                    UniqueId = id
                }
            );

            return result;
        }

        public async Task<IEnumerable<CW_LevelLight>> GetLightAsync(string documentTitle, string id)
        {
            // A null list from LevelLightQueryHandler passes straight through as the IEnumerable
            // result.
            List<CW_LevelLight> result = await m_queryExecutor.HandleAsync<List<CW_LevelLight>>(
                new LevelLightQuery
                {
                    DocumentTitle = documentTitle,
                    Id = id
                }
            );
            return result;
        }

        public async Task<CW_LevelLight> GetMatchingAsync(string documentTitle, string id)
        {
            // Asks for one CW_LevelLight, matching the result type MatchingLevelQuery declares.
            CW_LevelLight result = await m_queryExecutor.HandleAsync<CW_LevelLight>(
                new MatchingLevelQuery
                {
                    DocumentTitle = documentTitle,
                    Id = id
                }
            );
            return result;
        }
    }

    /// <summary>
    /// Carries only a document title and an id. Its CW_LevelLight result type is what
    /// GetMatchingAsync requests from the executor.
    /// </summary>
    public class MatchingLevelQuery : IQuery<CW_LevelLight>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }
}
