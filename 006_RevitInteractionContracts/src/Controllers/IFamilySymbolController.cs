using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of FamilySymbolController.
    /// </summary>
    public interface IFamilySymbolController
    {
        Task<CW_FamilySymbol> Get(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_FamilySymbol>> Get(string documentTitle);
        Task<CW_FamilySymbolLight> GetLight(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_FamilySymbolLight>> GetLight(string documentTitle);
        Task<bool> SymbolHasInstances(string documentTitle, int symbolId);
    }
}
