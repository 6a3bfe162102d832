/*
 * Contract reading family symbols by unique id at full or light detail, and checking whether a
 * symbol given by int id has instances.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using System.Collections.Generic;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IFamilySymbolRevitInteractor
    {
        IEnumerable<CW_FamilySymbol> Get(string documentTitle, string uniqueId);
        IEnumerable<CW_FamilySymbolLight> GetLight(string documentTitle, string uniqueId);
        bool FamilySymbolHasInstances(string documentTitle, int symbolId);
    }
}
