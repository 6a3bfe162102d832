/*
 * Contract for level lookups: levels by unique id, a matching light level, and the level of an
 * element as an int id or a light model.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using System.Collections.Generic;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface ILevelRevitInteractor
    {
        IEnumerable<CW_Level> Get(string documentTitle, string uniqueId);
        CW_LevelLight GetMatching(string documentTitle, string id);
        IEnumerable<CW_LevelLight> GetLight(string documentTitle, string id);
        int GetElementLevelId(string documentTitle, string uniqueId);
        CW_LevelLight GetElementLevelInCurrentDocumentLight(string documentTitle, string uniqueId);
    }
}
