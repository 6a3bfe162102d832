/*
 * Carries the inputs for a filter lookup answered with CW_ElementLight items; unlike the minimal
 * variant, CategoryNames also has an internal setter, so only this assembly can assign it.
 */
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Filters
{
    public class FilterQuery : IQuery<List<CW_ElementLight>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public IEnumerable<Filter> Filters { get; set; }
        public IEnumerable<string> CategoryNames { get; internal set; }
        public FilterType FilterType { get; internal set; }
    }
}
