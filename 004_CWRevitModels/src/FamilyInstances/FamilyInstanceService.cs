/*
 * Gives async access to family instances in three forms, full, light and minimal, looked up by
 * unique id or by symbol ids, plus a batch creation call. Every method wraps its arguments in one
 * query object and awaits the query executor; the matching handlers in this module forward to the
 * family instance interactor and return lists, which come back here typed as IEnumerable. Creation
 * also runs through the query executor, as CreateFamilyInstanceQuery, which yields the creation
 * responses.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceService : IFamilyInstanceService
    {
        private readonly IQueryExecutor m_queryExecutor;
        private readonly ICommandExecutor m_commandExecutor;


        public FamilyInstanceService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }


        /// <summary>
        /// Fills FamilyInstanceQuery with the unique id; the result is a sequence even though one
        /// id is given.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstance>> GetAsync(
            string documentTitle,
            string uniqueId)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilyInstanceQuery
                        {
                            UniqueId = uniqueId,
                            DocumentTitle = documentTitle
                        });

            return result;
        }

        /// <summary>
        /// The unique id goes into the light query's Id property, not a UniqueId property.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetLightAsync(
            string documentTitle,
            string uniqueId)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilyInstanceLightQuery
                        {
                            Id = uniqueId,
                            DocumentTitle = documentTitle
                        });

            return result;
        }

        /// <summary>
        /// Symbol ids are strings here and are placed on the query unchanged, so a lazy sequence is
        /// not enumerated in this method.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstance>> GetBySymbolIdAsync(
            string documentTitle,
            IEnumerable<string> symbolIds)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilyInstanceBySymbolIdQuery
                        {
                            SymbolIds = symbolIds,
                            DocumentTitle = documentTitle
                        });

            return result;
        }

        /// <summary>
        /// Same as GetBySymbolIdAsync but builds the light query, returning light records.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLightAsync(
            string documentTitle,
            IEnumerable<string> symbolIds)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilyInstanceLightBySymbolIdQuery
                        {
                            SymbolIds = symbolIds,
                            DocumentTitle = documentTitle
                        });

            return result;
        }

        /// <summary>
        /// Sends no document title; the requests are passed through as given inside
        /// CreateFamilyInstanceQuery.
        /// </summary>
        public async Task<IEnumerable<CreateFamilyInstanceResponse>> PostAsync(
            IEnumerable<CreateFamilyInstanceRequest> requests)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new CreateFamilyInstanceQuery
                        {
                            Requests = requests
                        });

            return result;
        }

        /// <summary>
        /// The symbolUniqueIds argument fills the query's SymbolIds property.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimalAsync(
            string documentTitle,
            IEnumerable<string> symbolUniqueIds)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilyInstanceMinimalBySymbolIdQuery
                        {
                            SymbolIds = symbolUniqueIds,
                            DocumentTitle = documentTitle
                        });

            return result;
        }
    }
}
