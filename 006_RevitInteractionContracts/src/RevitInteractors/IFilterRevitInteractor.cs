/*
 * Contract applying Filter lists across several documents, limited to category names, and
 * returning light or minimal elements. Each result kind has one overload without and one with an
 * extra FilterType argument, so callers choose detail level and filter type independently.
 */
using RevitInteractionContracts.Enums;
using System.Collections.Generic;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IFilterRevitInteractor
    {
        /// <summary>
        /// Filters are passed as concrete Filter objects, the type that IFilter.CreateCopyFrom also
        /// accepts.
        /// </summary>
        IEnumerable<CW_ElementLight> Get(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames);
        IEnumerable<CW_ElementMinimal> GetMinimal(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames);
        IEnumerable<CW_ElementLight> Get(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType);
        IEnumerable<CW_ElementMinimal> GetMinimal(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType);
    }
}
