/*
 * Gathers Revit elements from several documents. For each document it builds a combined parameter
 * and category filter with FilterUtils.FiltersToElementFilter and collects what passes, or falls
 * back to a class and category collection when no filter results. Matches from all documents go
 * into one list in document order.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Filtering;

namespace RevitInteractionLibrary.Filtering
{
    public class FilterExecutor
    {
        public static List<Element> RunFilters(
                Document document,
                IEnumerable<Document> documents,
                IEnumerable<Filter> filters,
                IEnumerable<string> categoryNames)
        {
            var ids = new List<Element>();
            foreach (var d in documents)
            {
                // The filter is built per document because parameter ids and category ids are
                // looked up in that document.
                var filter = FilterUtils.FiltersToElementFilter(
                    d, filters, categoryNames);

                var elements = new List<Element>();
                if (filter != null)
                {
                    elements = new FilteredElementCollector(d)
                        .WherePasses(filter)
                        .ToList();
                }
                else
                {
                    // A null filter occurs, for example, when no filter names a parameter; these
                    // four classes then go with categoryNames to
                    // ElementCollector.ByClassesAndCategories.
                    var classes = new List<System.Type>()
                    {
                        typeof (FamilyInstance),
                        typeof (AssemblyInstance),
                        typeof (SpatialElement),
                        typeof (Group)
                    };
                    elements = ElementCollector.ByClassesAndCategories(
                        d, categoryNames, classes).ToList();
                }
                ids.AddRange(elements);
            }
            return ids;
        }
    }
}
