/*
 * Contract for reading levels of a named document, as full or light models. It also finds the
 * level an element belongs to, either as a numeric id or as a light model.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;

namespace CW_Revit.Models.Levels
{
    public interface ILevelService
    {
        Task<IEnumerable<CW_Level>> GetAsync(string documentTitle, string uniqueId);
        Task<CW_LevelLight> GetMatchingAsync(string documentTitle, string id);
        Task<IEnumerable<CW_LevelLight>> GetLightAsync(string documentTitle, string id);
        Task<int> GetElementLevelIdAsync(string documentTitle, string uniqueId);
        Task<CW_LevelLight> GetElementLevelInCurrentDocumentLightAsync(string documentTitle, string id);
    }
}
