/*
 * Declares the async contract for creating assembly instances from requests and for listing one
 * type's instances in a document, in minimal or light form. AssemblyInstanceService implements it
 * with queries.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.AssemblyInstances
{
    public interface IAssemblyInstanceService
    {
        Task<IEnumerable<CreateAssemblyInstanceResponse>> PostAsync(IEnumerable<CreateAssemblyInstanceRequest> requests);
        Task<IEnumerable<CW_AssemblyInstanceMinimal>> GetByTypeMinimalAsync(string documentTitle, string typeUniqueId);
        Task<IEnumerable<CW_AssemblyInstanceLight>> GetByTypeLightAsync(string documentTitle, string typeId);
    }
}
