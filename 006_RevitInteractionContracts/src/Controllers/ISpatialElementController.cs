using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of SpatialElementController.
    /// </summary>
    public interface ISpatialElementController
    {
        Task<IEnumerable<CW_SpatialElementLight>> Get(string documentTitle);
        Task<CW_SpatialElementLight> Get(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_SpatialElementMinimal>> GetMinimal(string documentTitle);
        Task<CW_SpatialElementMinimal> GetMinimal(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_Parameter>> GetSpaceParameters(string documentTitle);
        Task<IEnumerable<CW_Parameter>> GetRoomParameters(string documentTitle);
        Task<IEnumerable<string>> FilterElementBySpaceNumber(string documentTitle, IEnumerable<string> elementIds, string number);
        Task<IEnumerable<string>> FilterElementByRoomNumber(string documentTitle, IEnumerable<string> elementIds, string number);
        Task<string> GetElementRoomNumber(string documentTitle, string elementId);
        Task<string> GetElementSpaceNumber(string documentTitle, string elementId);
    }
}
