using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of FilterController.
    /// </summary>
    public interface IFilterController
    {
        Task<IEnumerable<CW_ElementLight>> Get(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames);
        Task<IEnumerable<CW_ElementLight>> Get(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType);
        Task<IEnumerable<CW_ElementMinimal>> GetMinimal(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames);
        Task<IEnumerable<CW_ElementMinimal>> GetMinimal(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType);
    }
}
