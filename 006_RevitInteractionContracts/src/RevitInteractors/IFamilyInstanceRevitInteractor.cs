/*
 * Contract for reading and placing family instances. Reads select by unique id or by a set of
 * symbol ids within one document title, at full, light or minimal detail. Placement has a single
 * overload with location, rotation, parameters and level id, plus a batch overload of requests
 * paired with responses.
 */
using RevitInteractionContracts.Response;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.MinimalModels;
using System.Collections.Generic;
using System.Windows.Media.Media3D;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IFamilyInstanceRevitInteractor
    {
        IEnumerable<CW_FamilyInstance> Get(string documentTitle, string uniqueId);
        IEnumerable<CW_FamilyInstance> GetBySymbolId(string documentTitle, IEnumerable<string> symbolIds);
        IEnumerable<CW_FamilyInstanceLight> GetBySymbolIdLight(string documentTitle, IEnumerable<string> symbolIds);
        /// <summary>
        /// The symbol id is a string and the level id an int, and no document title is passed.
        /// </summary>
        CW_FamilyInstanceLight Post(string symbolId, Point3D location, double rotation, IEnumerable<CW_Parameter> parameters, int levelId);
        IEnumerable<CW_FamilyInstanceLight> GetLight(string documentTitle, string uniqueId);
        IEnumerable<CW_FamilyInstanceMinimal> GetBySymbolIdMinimal(string documentTitle, IEnumerable<string> symbolIds);
        IEnumerable<CreateFamilyInstanceResponse> Post(IEnumerable<CreateFamilyInstanceRequest> requests);
    }
}
