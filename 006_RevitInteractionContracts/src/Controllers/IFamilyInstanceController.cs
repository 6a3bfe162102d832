using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of FamilyInstanceController.
    /// </summary>
    public interface IFamilyInstanceController
    {
        Task<CW_FamilyInstance> Get(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_FamilyInstance>> Get(string documentTitle);
        Task<CW_FamilyInstanceLight> GetLight(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_FamilyInstanceLight>> GetLight(string documentTitle);
        Task<IEnumerable<CW_FamilyInstance>> GetBySymbolId(string documentTitle, IEnumerable<int> symbolIds);
        Task<IEnumerable<CW_FamilyInstance>> GetBySymbolId(string documentTitle, int symbolId);
        Task<IEnumerable<CW_FamilyInstance>> GetBySymbolId(string documentTitle, IEnumerable<string> symbolUniqueIds);
        Task<IEnumerable<CW_FamilyInstance>> GetBySymbolId(string documentTitle, string symbolUniqueId);
        Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLight(string documentTitle, IEnumerable<string> symbolUniqueIds);
        Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLight(string documentTitle, string symbolUniqueId);
        Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLight(string documentTitle, IEnumerable<int> symbolIds);
        Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLight(string documentTitle, int symbolId);
        Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimal(string documentTitle, IEnumerable<string> symbolUniqueIds);
        Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimal(string documentTitle, string symbolUniqueId);
        Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimal(string documentTitle, IEnumerable<int> symbolIds);
        Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimal(string documentTitle, int symbolId);
        Task<CreateFamilyInstanceResponse> Post(CreateFamilyInstanceRequest request);
        Task<IEnumerable<CreateFamilyInstanceResponse>> Post(IEnumerable<CreateFamilyInstanceRequest> requests);
    }
}
