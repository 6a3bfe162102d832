/*
 * Declares async element operations keyed by document title. These cover full, light and minimal
 * lookups, moving and deleting by request batch, finding intersecting elements, reading an
 * element's type and location, filtering by categories or category types, and reading worksharing
 * status.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace CW_Revit.Models.Elements
{
    public interface IElementService
    {
        /// <summary>
        /// Lookup by string uniqueId returns a sequence, while lookup by int id returns a single
        /// element.
        /// </summary>
        Task<IEnumerable<CW_Element>> GetAsync(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_ElementLight>> GetLightAsync(string documentTitle, string uniqueId);
        Task<CW_Element> GetAsync(string documentTitle, int id);
        Task<IEnumerable<MoveElementResponse>> MoveAsync(IEnumerable<MoveElementRequest> requests);
        /// <summary>
        /// Deletion returns a Task with no result, so failures can only surface as exceptions from
        /// the awaited task.
        /// </summary>
        Task DeleteAsync(IEnumerable<DeleteElementRequest> requests);
        Task<IEnumerable<CW_ElementLight>> GetIntersectingElementsAsync(string documentTitle, string instersectingUniqueId);
        Task<CW_ElementLight> GetElementTypeAsync(string documentTitle, string instanceId);
        Task<CW_Location> GetElementLocationAsync(string documentTitle, string id);
        /// <summary>
        /// Takes several document titles, unlike most members, which take one.
        /// </summary>
        Task<IEnumerable<CW_ElementLight>> GetElementsInCategoriesAsync(IEnumerable<string> documentTitles, IEnumerable<string> categories, bool inverted);
        Task<IEnumerable<CW_ElementMinimal>> GetMinimalAsync(string documentTitle, string id);
        /// <summary>
        /// Narrows the given element ids to those whose categories are among the listed category
        /// types, returning minimal models.
        /// </summary>
        Task<IEnumerable<CW_ElementMinimal>> FilterElementsByCategoryTypesAsync(string documentTitle, IEnumerable<string> elemenIds, IEnumerable<CW_CategoryType> categoryTypes);
        /// <summary>
        /// This method has no Async suffix, but it still returns a Task.
        /// </summary>
        Task<IEnumerable<WorksharingStatusResponse>> GetWorksharingStatus(string documentTitle, IEnumerable<string> elementIds);
    }   
}
