/*
 * Exposes the category lookup as an async method. It copies each argument into the matching
 * CategoryQuery property, awaits the query executor for a category list, and returns that list as
 * an IEnumerable.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Enums;

namespace CW_Revit.Models.Categories
{
    public class CategoryService : ICategoryService
    {
        private readonly IQueryExecutor m_queryExecutor;
        private readonly ICommandExecutor m_commandExecutor;

        public CategoryService(IQueryExecutor queryExecutor, ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        public async Task<IEnumerable<CW_Category>> GetAsync(IEnumerable<string> documentTitles, string idOrName, bool mustContainElements, IEnumerable<CW_CategoryType> categoryTypes)
        {
            // The lowercase categoryTypes property receives the categoryTypes argument; the other
            // three map by name.
            var result = await m_queryExecutor.HandleAsync<List<CW_Category>>(new CategoryQuery { DocumentTitles = documentTitles, IdOrName = idOrName, MustContainElements = mustContainElements, categoryTypes = categoryTypes });
            return result;
        }
    }
}
