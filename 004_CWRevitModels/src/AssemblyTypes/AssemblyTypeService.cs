/*
 * Exposes assembly type lookup as an async method. It builds an AssemblyTypeLightQuery from the
 * document title and type id and awaits the query executor, returning the handler's list as an
 * IEnumerable.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Command;

namespace CW_Revit.Models.AssemblyTypes
{
    public class AssemblyTypeService : IAssemblyTypeService
    {
        private readonly IQueryExecutor m_queryExecutor;
        private readonly ICommandExecutor m_commandExecutor;

        public AssemblyTypeService(IQueryExecutor queryExecutor, ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        public async Task<IEnumerable<CW_AssemblyTypeLight>> GetLightAsync(string documentTitle, string typeId)
        {
            // The type argument matches the List result type in AssemblyTypeLightQuery's IQuery
            // declaration.
            var result = await m_queryExecutor.HandleAsync<List<CW_AssemblyTypeLight>>(new AssemblyTypeLightQuery { DocumentTitle = documentTitle, TypeId = typeId});
            return result;
        }
    }
}
