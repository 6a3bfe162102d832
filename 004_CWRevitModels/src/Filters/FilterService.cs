/*
 * Exposes the two filter lookups as awaitable methods: each packs its arguments into a query
 * object and awaits the query executor, so the light and minimal variants differ only in the query
 * type and the result item type. The list the executor yields is returned as IEnumerable without
 * being copied, and a null list passes through unchanged.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.Filters
{
    public class FilterService : IFilterService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        public FilterService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        /// <summary>
        /// FilterQuery's CategoryNames and FilterType setters are internal, so this object
        /// initializer compiles only inside the same assembly.
        /// </summary>
        public async Task<IEnumerable<CW_ElementLight>> GetAsync(
            IEnumerable<string> documentTitles,
            IEnumerable<Filter> filters,
            IEnumerable<string> categoryNames,
            FilterType filterType)
        {
            var result = await m_queryExecutor.HandleAsync(new FilterQuery
            {
                DocumentTitles = documentTitles,
                Filters = filters,
                CategoryNames = categoryNames,
                FilterType = filterType
            });

            return result;
        }

        /// <summary>
        /// Same flow as GetAsync, but using FilterMinimalQuery makes the result items
        /// CW_ElementMinimal.
        /// </summary>
        public async Task<IEnumerable<CW_ElementMinimal>> GetMinimalAsync(
            IEnumerable<string> documentTitles,
            IEnumerable<Filter> filters,
            IEnumerable<string> categoryNames,
            FilterType filterType)
        {
            var result = await m_queryExecutor.HandleAsync(new FilterMinimalQuery
            {
                DocumentTitles = documentTitles,
                Filters = filters,
                CategoryNames = categoryNames,
                FilterType = filterType
            });

            return result;
        }
    }
}
