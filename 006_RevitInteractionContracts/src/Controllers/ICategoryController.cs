using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of CategoryController.
    /// </summary>
    public interface ICategoryController
    {
        Task<IEnumerable<CW_Category>> Get(IEnumerable<string> documentTitles, IEnumerable<CW_CategoryType> categoryTypes, bool MustContainElements = false);
        Task<IEnumerable<CW_Category>> Get(string documentTitle, IEnumerable<CW_CategoryType> categoryTypes, bool MustContainElements = false);
        Task<IEnumerable<CW_Category>> Get(string documentTitle, bool MustContainElements = false);
        Task<IEnumerable<CW_Category>> Get(IEnumerable<string> documentTitles, bool MustContainElements = false);
        Task<CW_Category> Get(string documentTitle, string categoryName);
        Task<CW_Category> Get(IEnumerable<string> documentTitles, string categoryName);
        Task<CW_Category> Get(string documentTitle, int id);
        Task<CW_Category> Get(IEnumerable<string> documentTitles, int id);
    }
}
