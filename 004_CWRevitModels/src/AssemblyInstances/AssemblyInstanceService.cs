/*
 * Exposes assembly instance creation and per-type lookups as async methods. Each method wraps its
 * arguments in a query object and awaits the injected query executor's HandleAsync, naming the
 * list type the matching handler returns. The list comes back typed as an IEnumerable, with no
 * copying or filtering here, so a null or empty result reaches the caller unchanged.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Command;

namespace CW_Revit.Models.AssemblyInstances
{
    public class AssemblyInstanceService : IAssemblyInstanceService
    {
        private readonly IQueryExecutor m_queryExecutor;
        private readonly ICommandExecutor m_commandExecutor;

        public AssemblyInstanceService(IQueryExecutor queryExecutor, ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        /// <summary>
        /// Creation travels as PostAssemblyInstanceQuery through the query executor, so the
        /// created-instance responses return as the query result; the requests are not enumerated
        /// here.
        /// </summary>
        public async Task<IEnumerable<CreateAssemblyInstanceResponse>> PostAsync(IEnumerable<CreateAssemblyInstanceRequest> requests)
        {
            // The type argument equals the result type in PostAssemblyInstanceQuery's IQuery
            // declaration.
            var result = await m_queryExecutor.HandleAsync<List<CreateAssemblyInstanceResponse>>(new PostAssemblyInstanceQuery{Requests = requests});
            return result;
        }

        public async Task<IEnumerable<CW_AssemblyInstanceMinimal>> GetByTypeMinimalAsync(string documentTitle, string typeUniqueId)
        {
            // The caller's typeUniqueId is stored in the query's TypeId.
            var result = await m_queryExecutor.HandleAsync<List<CW_AssemblyInstanceMinimal>>(new AssemblyInstanceByTypeMinimalQuery { DocumentTitle = documentTitle, TypeId = typeUniqueId });
            return result;
        }

        public async Task<IEnumerable<CW_AssemblyInstanceLight>> GetByTypeLightAsync(string documentTitle, string typeId)
        {
            var result = await m_queryExecutor.HandleAsync<List<CW_AssemblyInstanceLight>>(new AssemblyInstanceByTypeLightQuery { DocumentTitle = documentTitle, TypeId = typeId });
            return result;
        }
    }
}
