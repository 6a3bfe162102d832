using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of AssemblyInstanceController.
    /// </summary>
    public interface IAssemblyInstanceController
    {
        Task<IEnumerable<CW_AssemblyInstanceLight>> GetByTypeLight(string documentTitle, string typeUniqueId);
        Task<IEnumerable<CW_AssemblyInstanceLight>> GetByTypeLight(string documentTitle, int typeId);
        Task<IEnumerable<CW_AssemblyInstanceMinimal>> GetByTypeMinimal(string documentTitle, string typeUniqueId);
        Task<IEnumerable<CW_AssemblyInstanceMinimal>> GetByTypeMinimal(string documentTitle, int typeId);
        Task<IEnumerable<CreateAssemblyInstanceResponse>> Post(IEnumerable<CreateAssemblyInstanceRequest> requests);
        Task<CreateAssemblyInstanceResponse> Post(CreateAssemblyInstanceRequest request);
    }
}
