/*
 * Maps eight Get overloads onto one ICategoryService.GetAsync call whose arguments are a list of
 * document titles, a name-or-id string, an element filter flag and an optional list of category
 * types. A single title is wrapped in a one-item list first. List queries pass an empty name
 * string and pass the flag through. Single-category queries pass the name, or the id as a string,
 * with the flag forced to false and the types null, and return the first result or null.
 */
using CW_Revit.Models.Categories;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class CategoryController : ICategoryController
    {
        private readonly ICategoryService m_categoryService;

        public CategoryController(ICategoryService categoryService)
        {
            m_categoryService = categoryService;
        }

        /// <summary>
        /// An empty string as the second argument means no name or id filter.
        /// </summary>
        public async Task<IEnumerable<CW_Category>> Get(IEnumerable<string> documentTitles, IEnumerable<CW_CategoryType> categoryTypes, bool MustContainElements = false)
             => await m_categoryService.GetAsync(documentTitles, string.Empty, MustContainElements, categoryTypes);

        public async Task<IEnumerable<CW_Category>> Get(string documentTitle, IEnumerable<CW_CategoryType> categoryTypes, bool MustContainElements = false)
             => await m_categoryService.GetAsync(new List<string> { documentTitle }, string.Empty, MustContainElements, categoryTypes);

        /// <summary>
        /// A null category-type list here, unlike the overloads above that forward the caller's
        /// types.
        /// </summary>
        public async Task<IEnumerable<CW_Category>> Get(string documentTitle, bool MustContainElements = false)
             => await m_categoryService.GetAsync(new List<string> { documentTitle }, string.Empty, MustContainElements, null);

        public async Task<IEnumerable<CW_Category>> Get(IEnumerable<string> documentTitles, bool MustContainElements = false)
             => await m_categoryService.GetAsync(documentTitles, string.Empty, MustContainElements, null);

        /// <summary>
        /// MustContainElements is always false for single lookups, so a category with no elements
        /// is still found.
        /// </summary>
        public async Task<CW_Category> Get(string documentTitle, string categoryName)
             => (await m_categoryService.GetAsync(new List<string> { documentTitle }, categoryName, false, null)).FirstOrDefault();

        public async Task<CW_Category> Get(IEnumerable<string> documentTitles, string categoryName)
             => (await m_categoryService.GetAsync(documentTitles, categoryName, false, null)).FirstOrDefault();

        /// <summary>
        /// The id shares the name parameter as a string, so id 7 is sent as "7".
        /// </summary>
        public async Task<CW_Category> Get(string documentTitle, int id)
             => (await m_categoryService.GetAsync(new List<string> { documentTitle }, id.ToString(), false, null)).FirstOrDefault();

        public async Task<CW_Category> Get(IEnumerable<string> documentTitles, int id)
             => (await m_categoryService.GetAsync(documentTitles, id.ToString(), false, null)).FirstOrDefault();
    }
}
