/*
 * Declares an asynchronous lookup of family instances tied to a spatial element of a named
 * document, with an overload that also takes family symbol ids.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;

namespace CW_Revit.Models.FamilyInstanceSpatialElements
{
    public interface IFamilyInstanceSpatialElementService
    {
        Task<IEnumerable<CW_FamilyInstanceLight>> GetAsync(string documentTitle, string spatialUniqueId);
        Task<IEnumerable<CW_FamilyInstanceLight>> GetAsync(string documentTitle, string spatialUniqueId, IEnumerable<int> familySymbolIds);
    }
}
