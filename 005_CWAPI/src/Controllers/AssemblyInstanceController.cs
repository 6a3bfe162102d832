/*
 * Adapts IAssemblyInstanceService to the IAssemblyInstanceController contract without adding
 * logic. Each integer-id overload turns the id into its decimal string and reuses the string path,
 * so the service sees only one key form; for example typeId 4711 reaches the service as "4711".
 * The single-request Post wraps the request in a one-item list and returns the first response, so
 * callers get batch behaviour for one item.
 */
using CW_Revit.Models.AssemblyInstances;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class AssemblyInstanceController : IAssemblyInstanceController
    {
        private readonly IAssemblyInstanceService m_assemblyInstanceService;

        public AssemblyInstanceController(IAssemblyInstanceService assemblyInstanceService)
        {
            m_assemblyInstanceService = assemblyInstanceService;
        }

        public async Task<IEnumerable<CW_AssemblyInstanceLight>> GetByTypeLight(string documentTitle, string typeUniqueId)
            => await m_assemblyInstanceService.GetByTypeLightAsync(documentTitle, typeUniqueId);

        /// <summary>
        /// Same lookup as the string overload; only the key's type differs.
        /// </summary>
        public async Task<IEnumerable<CW_AssemblyInstanceLight>> GetByTypeLight(string documentTitle, int typeId)
            => await m_assemblyInstanceService.GetByTypeLightAsync(documentTitle, typeId.ToString());

        public async Task<IEnumerable<CW_AssemblyInstanceMinimal>> GetByTypeMinimal(string documentTitle, string typeUniqueId)
            => await m_assemblyInstanceService.GetByTypeMinimalAsync(documentTitle, typeUniqueId);

        public async Task<IEnumerable<CW_AssemblyInstanceMinimal>> GetByTypeMinimal(string documentTitle, int typeId)
            => await m_assemblyInstanceService.GetByTypeMinimalAsync(documentTitle, typeId.ToString());

        public async Task<IEnumerable<CreateAssemblyInstanceResponse>> Post(IEnumerable<CreateAssemblyInstanceRequest> requests)
            => await m_assemblyInstanceService.PostAsync(requests);

        /// <summary>
        /// FirstOrDefault returns null when the service yields no responses, rather than throwing.
        /// </summary>
        public async Task<CreateAssemblyInstanceResponse> Post(CreateAssemblyInstanceRequest request)
            => (await m_assemblyInstanceService.PostAsync(new List<CreateAssemblyInstanceRequest> { request })).FirstOrDefault();
    }
}
