/*
 * Contract for filtering elements across several documents at once. Each query combines document
 * titles, Filter conditions, category names and a FilterType, and returns either light or minimal
 * element models.
 */
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.Filters
{
    public interface IFilterService
    {
        Task<IEnumerable<CW_ElementLight>> GetAsync(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType);
        Task<IEnumerable<CW_ElementMinimal>> GetMinimalAsync(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType);
    }
}
