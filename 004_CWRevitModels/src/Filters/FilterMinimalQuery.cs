/*
 * Bundles the inputs for a filter lookup answered with a list of CW_ElementMinimal items, which
 * FilterMinimalQueryHandler passes unchanged to the filter interactor.
 */
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Filters
{
    public class FilterMinimalQuery : IQuery<List<CW_ElementMinimal>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public IEnumerable<Filter> Filters { get; set; }
        public IEnumerable<string> CategoryNames { get; set; }
        /// <summary>
        /// The setter is internal, so only code in this assembly, such as FilterService, can assign
        /// it.
        /// </summary>
        public FilterType FilterType { get; internal set; }
    }
}
