using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of ElementController.
    /// </summary>
    public interface IElementController
    {
        Task<CW_Element> Get(string documentTitle, string uniqueId);
        Task<CW_Element> Get(string documentTitle, int id);
        Task<CW_ElementLight> GetLight(string documentTitle, string id);
        Task<CW_ElementLight> GetLight(string documentTitle, int id);
        Task<CW_ElementMinimal> GetMinimal(string documentTitle, string id);
        Task<CW_ElementMinimal> GetMinimal(string documentTitle, int id);
        Task<IEnumerable<CW_ElementMinimal>> GetMinimal(string documentTitle);
        Task<IEnumerable<CW_ElementLight>> GetLight(string documentTitle);
        Task<IEnumerable<CW_Element>> Get(string documentTitle);
        Task<IEnumerable<MoveElementResponse>> Move(IEnumerable<MoveElementRequest> requests);
        Task<MoveElementResponse> Move(MoveElementRequest request);
        Task Delete(string uniqueId);
        Task Delete(int id);
        Task Delete(DeleteElementRequest request);
        Task Delete(IEnumerable<DeleteElementRequest> requests);
        Task<IEnumerable<CW_ElementLight>> GetIntersectingElements(string documentTitle, string intersectingElementUniqueId);
        Task<CW_ElementLight> GetElementType(string documentTitle, string instanceId);
        Task<CW_Location> GetElementLocation(string documentTitle, string id);
        Task<IEnumerable<CW_ElementLight>> GetElementsInCategories(IEnumerable<string> documentTitles, IEnumerable<string> categories, bool inverted = false);
        Task<IEnumerable<CW_ElementLight>> GetElementsInCategories(string documentTitle, IEnumerable<string> categories, bool inverted = false);
        Task<IEnumerable<CW_ElementLight>> GetElementsInCategories(string documentTitle, string category, bool inverted = false);
        Task<IEnumerable<CW_ElementLight>> GetElementsInCategories(IEnumerable<string> documentTitles, string category, bool inverted = false);
        Task<IEnumerable<CW_ElementMinimal>> FilterElementsByCategoryTypes(string documentTitle, IEnumerable<string> elementIds, IEnumerable<CW_CategoryType> categoryTypes);
        Task<IEnumerable<WorksharingStatusResponse>> GetWorksharingStatus(string documentTitle, IEnumerable<string> elementIds);
    }
}
