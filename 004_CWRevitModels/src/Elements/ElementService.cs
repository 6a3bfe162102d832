using RevitInteractionContracts.Command;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Facade over the element queries and the delete command. Every method awaits the executor
    /// and returns its result without changing it.
    /// </summary>
    public class ElementService : IElementService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        public ElementService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        public async Task<IEnumerable<CW_Element>> GetAsync(string documentTitle, string uniqueId)
        {
            return await m_queryExecutor.HandleAsync(new ElementQuery
            {
                DocumentTitle = documentTitle,
                UniqueId = uniqueId
            });
        }

        public async Task<IEnumerable<CW_ElementLight>> GetLightAsync(string documentTitle, string uniqueId)
        {
            return await m_queryExecutor.HandleAsync(new ElementLightQuery
            {
                DocumentTitle = documentTitle,
                UniqueId = uniqueId
            });
        }

        public async Task<CW_Element> GetAsync(string documentTitle, int id)
        {
            return await m_queryExecutor.HandleAsync(new ElementIdQuery
            {
                DocumentTitle = documentTitle,
                Id = id
            });
        }

        /// <summary>
        /// Moving goes through the query executor so that each request gets its response.
        /// </summary>
        public async Task<IEnumerable<MoveElementResponse>> MoveAsync(IEnumerable<MoveElementRequest> requests)
        {
            return await m_queryExecutor.HandleAsync(new MoveElementQuery
            {
                Requests = requests
            });
        }

        public async Task DeleteAsync(IEnumerable<DeleteElementRequest> requests)
        {
            await m_commandExecutor.ExecuteAsync(new DeleteElementCommand
            {
                Requests = requests
            });
        }

        public async Task<IEnumerable<CW_ElementLight>> GetIntersectingElementsAsync(string documentTitle, string instersectingUniqueId)
        {
            return await m_queryExecutor.HandleAsync(new GetIntersectingElementsQuery
            {
                DocumentTitle = documentTitle,
                IntersectingUniqueId = instersectingUniqueId
            });
        }

        public async Task<CW_ElementLight> GetElementTypeAsync(string documentTitle, string instanceId)
        {
            return await m_queryExecutor.HandleAsync(new ElementTypeQuery
            {
                DocumentTitle = documentTitle,
                InstanceId = instanceId
            });
        }

        public async Task<CW_Location> GetElementLocationAsync(string documentTitle, string id)
        {
            return await m_queryExecutor.HandleAsync(new ElementLocationQuery
            {
                DocumentTitle = documentTitle,
                Id = id
            });
        }

        public async Task<IEnumerable<CW_ElementLight>> GetElementsInCategoriesAsync(IEnumerable<string> documentTitles, IEnumerable<string> categories, bool inverted)
        {
            return await m_queryExecutor.HandleAsync(new ElementsInCategoriesQuery
            {
                DocumentTitles = documentTitles,
                Categories = categories,
                Inverted = inverted
            });
        }

        public async Task<IEnumerable<CW_ElementMinimal>> GetMinimalAsync(string documentTitle, string id)
        {
            return await m_queryExecutor.HandleAsync(new ElementMinimalQuery
            {
                DocumentTitle = documentTitle,
                Id = id
            });
        }

        public async Task<IEnumerable<CW_ElementMinimal>> FilterElementsByCategoryTypesAsync(string documentTitle, IEnumerable<string> elemenIds, IEnumerable<CW_CategoryType> categoryTypes)
        {
            return await m_queryExecutor.HandleAsync(new FilterElementByCategoryTypeQuery
            {
                DocumentTitle = documentTitle,
                ElementIds = elemenIds,
                CategoryTypes = categoryTypes
            });
        }

        public async Task<IEnumerable<WorksharingStatusResponse>> GetWorksharingStatus(string documentTitle, IEnumerable<string> elementIds)
        {
            return await m_queryExecutor.HandleAsync(new WorksharingStatusQuery
            {
                DocumentTitle = documentTitle,
                ElementIds = elementIds
            });
        }
    }
}
