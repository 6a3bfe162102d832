/*
 * Declares the async category lookup over several documents, filtered by id or name, element
 * presence and category types.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;

namespace CW_Revit.Models.Categories
{
    public interface ICategoryService
    {
        Task<IEnumerable<CW_Category>> GetAsync(IEnumerable<string> documentTitles, string idOrName, bool mustContainElements, IEnumerable<CW_CategoryType> categoryTypes);
    }
}
