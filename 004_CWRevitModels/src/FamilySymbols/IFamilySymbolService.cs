/*
 * Contract for reading family symbols of a named document by unique id, as full or light models,
 * and for asking whether a symbol has instances.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.FamilySymbols
{
    public interface IFamilySymbolService
    {
        Task<IEnumerable<CW_FamilySymbol>> GetAsync(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_FamilySymbolLight>> GetLightAsync(string documentTitle, string uniqueId);
        /// <summary>
        /// Keyed by a numeric symbol id, unlike the string ids of the two reads.
        /// </summary>
        Task<bool> FamilySymbolHasInstancesAsync(string documentTitle, int symbolId);
    }
}
