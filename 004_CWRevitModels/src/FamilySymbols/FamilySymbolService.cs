/*
 * Gives async reads of family symbols: full and light records by unique id, and whether a symbol
 * has instances. Each method wraps its arguments in a query object and awaits the query executor;
 * FamilySymbolQueryHandler, FamilySymbolLightQueryHandler and FamilySymbolHasInstancesQueryHandler
 * in this module handle those query types and forward to the family symbol interactor.
 */
using System.Collections;
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilySymbols
{
    public class FamilySymbolService : IFamilySymbolService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;


        public FamilySymbolService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }


        /// <summary>
        /// The handler's List comes back typed as IEnumerable of full family symbol models.
        /// </summary>
        public async Task<IEnumerable<CW_FamilySymbol>> GetAsync(
            string documentTitle,
            string uniqueId)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilySymbolQuery
                        {
                            DocumentTitle = documentTitle,
                            UniqueId = uniqueId
                        });

            return result;
        }

        /// <summary>
        /// Takes the symbol id as an int, unlike the string symbol ids used for family instances,
        /// and returns the handler's bool as is.
        /// </summary>
        public async Task<bool> FamilySymbolHasInstancesAsync(string documentTitle, int symbolId)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilySymbolHasInstancesQuery
                        {
                            DocumentTitle = documentTitle,
                            SymbolId = symbolId
                        });

            return result;
        }

        /// <summary>
        /// Builds the light query with the same two arguments as GetAsync.
        /// </summary>
        public async Task<IEnumerable<CW_FamilySymbolLight>> GetLightAsync(
            string documentTitle,
            string uniqueId)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilySymbolLightQuery
                        {
                            DocumentTitle = documentTitle,
                            UniqueId = uniqueId
                        });

            return result;
        }
    }
}
