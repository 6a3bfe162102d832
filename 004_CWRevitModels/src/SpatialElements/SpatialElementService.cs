/*
 * Provides an async API over spatial element data. Each method packs its arguments into a new
 * query object and awaits the query executor's HandleAsync, using as the type argument the result
 * type that the query declares through IQuery. Each query type has a matching IQueryHandler class
 * in this namespace that calls the spatial element interactor. Results are passed back as they
 * arrive, and nothing is cached between calls.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// Keeps only the two executors passed to its constructor and no per-call state. This fits the
    /// single shared instance that the composition root registers.
    /// </summary>
    public class SpatialElementService : ISpatialElementService
    {
        /// <summary>
        /// CommandExecutor.
        /// </summary>
        private readonly ICommandExecutor m_commandExecutor;

        /// <summary>
        /// QueryExecutor.
        /// </summary>
        private readonly IQueryExecutor m_queryExecutor;

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="queryExecutor">QueryExecutor.</param>
        /// <param name="commandExecutor">CommandExecutor.</param>
        public SpatialElementService(IQueryExecutor queryExecutor, ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        public async Task<IEnumerable<string>> FilterElementBySpaceNumberAsync(string documentTitle, IEnumerable<string> elementIds, string number)
        {
            // The type argument repeats the List<string> that FilterElementsBySpaceNumberQuery
            // declares through IQuery. Changing one requires the same change to the other.
            var result =
                await m_queryExecutor.HandleAsync<List<string>>(new FilterElementsBySpaceNumberQuery
                {
                    DocumentTitle = documentTitle,
                    ElementIds = elementIds,
                    Number = number,
                });
            return result;
        }

        public async Task<IEnumerable<string>> FilterElementByRoomNumberAsync(string documentTitle, IEnumerable<string> elementIds, string number)
        {
            // Same shape as the space filter above, but it sends the room query. elementIds and
            // number are not validated, so null or empty values reach the handler as given.
            var result =
                await m_queryExecutor.HandleAsync<List<string>>(new FilterElementsByRoomNumberQuery
                {
                    DocumentTitle = documentTitle,
                    ElementIds = elementIds,
                    Number = number,
                });
            return result;
        }

        public async Task<IEnumerable<CW_SpatialElementLight>> GetAsync(string documentTitle, string uniqueId)
        {
            // The unique id travels in the query's UniqueId field. The returned List is handed
            // back as IEnumerable without copying.
            var result =
                await m_queryExecutor.HandleAsync<List<CW_SpatialElementLight>>(new SpatialElementLightQuery
                {
                    DocumentTitle = documentTitle,
                    UniqueId = uniqueId,
                });
            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetRoomParametersAsync(string documentTitle)
        {
            // Only the document title goes in, so the result describes the room parameters of the
            // document rather than those of any one element.
            var result =
                await m_queryExecutor.HandleAsync<List<CW_Parameter>>(new RoomParametersQuery
                {
                    DocumentTitle = documentTitle,
                });
            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetSpaceParametersAsync(string documentTitle)
        {
            var result =
                await m_queryExecutor.HandleAsync<List<CW_Parameter>>(new SpaceParametersQuery
                {
                    DocumentTitle = documentTitle,
                });
            return result;
        }

        public async Task<string> GetElementSpaceNumberAsync(string documentTitle, string elementId)
        {
            // Returns the number string exactly as the handler gives it, which in turn comes
            // straight from the interactor.
            var result =
                await m_queryExecutor.HandleAsync<string>(new ElementSpaceNumberQuery
                {
                    DocumentTitle = documentTitle,
                    ElementId = elementId,
                });
            return result;
        }

        public async Task<string> GetElementRoomNumberAsync(string documentTitle, string elementId)
        {
            var result =
                await m_queryExecutor.HandleAsync<string>(new ElementRoomNumberQuery
                {
                    DocumentTitle = documentTitle,
                    ElementId = elementId,
                });
            return result;
        }

        public async Task<IEnumerable<CW_SpatialElementMinimal>> GetMinimalAsync(string documentTitle, string id)
        {
            // The id parameter is stored as the query's UniqueId, the field the minimal handler
            // reads.
            var result = await m_queryExecutor.HandleAsync<List<CW_SpatialElementMinimal>>(
                new SpatialElementMinimalQuery
                {
                    DocumentTitle = documentTitle,
                    UniqueId = id,
                });
            return result;
        }
    }
}
