/*
 * Bundles document titles, category names, filters and a string element id for the element
 * intersection lookup, which is answered with CW_ElementMinimal items.
 */
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Intersection
{
    public class ElementIntersectionQuery : IQuery<List<CW_ElementMinimal>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public IEnumerable<string> CategoryNames { get; set; }
        public IEnumerable<Filter> Filters { get; set; }
        public string Id {  get; set; }
    }
}
