/*
 * Runs filter queries across several documents by awaiting one injected service, returning light
 * or minimal element records. Each result shape has two overloads. The one without a filterType
 * argument calls the same service method with default(FilterType), so both overloads reach a
 * single code path.
 */
using CW_Revit.Models.Filters;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class FilterController : IFilterController
    {
        private readonly IFilterService m_filterService;

        public FilterController(IFilterService filterService)
        {
            m_filterService = filterService;
        }

        public async Task<IEnumerable<CW_ElementLight>> Get(IEnumerable<string> documentTitles,
            IEnumerable<Filter> filters,
            IEnumerable<string> categoryNames)
        {
            // default(FilterType) is the enum's zero value; if the enum's members are renumbered,
            // this overload's behaviour changes with them for every caller that omits filterType.
            return await m_filterService.GetAsync(documentTitles, filters, categoryNames, default(FilterType));
        }

        public async Task<IEnumerable<CW_ElementLight>> Get(IEnumerable<string> documentTitles,
            IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType)
        {
            return await m_filterService.GetAsync(documentTitles, filters, categoryNames, filterType);
        }

        public async Task<IEnumerable<CW_ElementMinimal>> GetMinimal(IEnumerable<string> documentTitles,
            IEnumerable<Filter> filters,
            IEnumerable<string> categoryNames)
        {
            // Mirrors the light overload above, again defaulting filterType, but asks the service
            // for minimal element records.
            return await m_filterService.GetMinimalAsync(documentTitles, filters, categoryNames, default(FilterType));
        }

        public async Task<IEnumerable<CW_ElementMinimal>> GetMinimal(IEnumerable<string> documentTitles,
            IEnumerable<Filter> filters, IEnumerable<string> categoryNames,
            FilterType filterType)
        {
            return await m_filterService.GetMinimalAsync(documentTitles, filters, categoryNames, filterType);
        }

    }
}
