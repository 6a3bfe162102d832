using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of LevelController.
    /// </summary>
    public interface ILevelController
    {
        Task<CW_Level> Get(string documentTitle, string uniqueId);
        Task<CW_Level> Get(string documentTitle, int id);
        Task<IEnumerable<CW_Level>> Get(string documentTitle);
        Task<CW_LevelLight> GetLight(string documentTitle, string uniqueId);
        Task<CW_LevelLight> GetLight(string documentTitle, int id);
        Task<int> GetElementLevelId(string documentTitle, string uniqueId);
        Task<int> GetElementLevelId(string documentTitle, int id);
        Task<CW_LevelLight> GetElementLevelInCurrentDocumentLight(string documentTitle, string uniqueId);
        Task<CW_LevelLight> GetElementLevelInCurrentDocumentLight(string documentTitle, int id);
        Task<IEnumerable<CW_LevelLight>> GetLight(string documentTitle);
        Task<CW_LevelLight> GetMatching(string documentTitle, string uniqueId);
        Task<CW_LevelLight> GetMatching(string documentTitle, int id);
    }
}
