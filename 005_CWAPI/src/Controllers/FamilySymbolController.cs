/*
 * Reads family symbols in full and light form, and checks whether a symbol has instances, each
 * time by awaiting one injected service. The single-item overloads take the first element of the
 * service's sequence. The whole-document overloads pass string.Empty as the id and return the
 * sequence as is.
 */
using CW_Revit.Models.FamilySymbols;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class FamilySymbolController : IFamilySymbolController
    {
        private readonly IFamilySymbolService m_familySymbolService;

        public FamilySymbolController(IFamilySymbolService familySymbolService)
        {
            m_familySymbolService = familySymbolService;
        }

        public async Task<CW_FamilySymbol> Get(string documentTitle, string uniqueId)
        {
            // FirstOrDefault yields default, null for a reference type, when the service returns
            // no match, so callers must expect a missing symbol; any matches past the first are
            // dropped.
            return (await m_familySymbolService.GetAsync(documentTitle, uniqueId)).FirstOrDefault();
        }

        public async Task<IEnumerable<CW_FamilySymbol>> Get(string documentTitle)
        {
            return await m_familySymbolService.GetAsync(documentTitle, string.Empty);
        }

        public async Task<CW_FamilySymbolLight> GetLight(string documentTitle, string uniqueId)
        {
            return (await m_familySymbolService.GetLightAsync(documentTitle, uniqueId)).FirstOrDefault();
        }

        public async Task<IEnumerable<CW_FamilySymbolLight>> GetLight(string documentTitle)
        {
            return await m_familySymbolService.GetLightAsync(documentTitle, string.Empty);
        }

        public async Task<bool> SymbolHasInstances(string documentTitle, int symbolId)
        {
            return await m_familySymbolService.FamilySymbolHasInstancesAsync(documentTitle, symbolId);
        }
    }
}
