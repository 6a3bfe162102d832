/*
 * Combines contract filter descriptions and optional category names into one Revit ElementFilter
 * for a document. Each filter that has a value and a resolvable parameter becomes an
 * ElementParameterFilter. And/Nand filters are AND-ed together with the category filter, Or/Nor
 * filters are OR-ed into a group, and the two parts are AND-ed. Null comes back when nothing could
 * be built.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Enums;
using Filter = RevitInteractionContracts.Filtering.Filter;

namespace RevitInteractionLibrary.Filtering
{
    public class FilterUtils
    {
        public static ElementFilter FiltersToElementFilter(
                Document document,
                IEnumerable<Filter> filters,
                IEnumerable<string> categoryNames = null)
        {
            // Only filters naming a parameter count here; if there are none, the method returns
            // null even when category names are given.
            var originalFilters = filters.Where(x => !string.IsNullOrEmpty(x.ParameterName));

            if (originalFilters.Count() == 0)
            {
                return null;
            }

            var parameters = new List<Parameter>();
            var orFilters = new List<ElementFilter>();
            var andFilters = new List<ElementFilter>();

            foreach (var f in filters)
            {
                // Filters with an empty value, or a parameter name the document cannot resolve,
                // are skipped without error.
                if (string.IsNullOrEmpty(f.Value)) continue;
                ElementId paramId;

                if (ParameterCollector.GetParameterIdByName(document, f.ParameterName) is ElementId id)
                {
                    paramId = id;
                }
                else
                {
                    continue;
                }
                var fvp = new ParameterValueProvider(paramId);
                // The contract storage type is mapped to Revit's StorageType by enum member name,
                // so the two enums' names must match or Enum.Parse throws.
                var filterRule = FilterRuleProvider.GetFilterRule(
                        f.Value, fvp, (StorageType)System.Enum.Parse(
                        typeof(StorageType),
                        f.StorageType.ToString()),
                        f.CompareMethod);

                // The second argument inverts the rule, which is how AndNot and OrNot are
                // expressed. DoesNotEqual is built as an equality rule, so it inverts it once more.
                var epf = new ElementParameterFilter(filterRule,
                    ((f.Operator == OperatorType.Nand) ||
                    (f.Operator == OperatorType.Nor)) != (f.CompareMethod == CompareType.DoesNotEqual));

                // For example, And with DoesNotEqual gives false != true, an inverted equality
                // rule, while Nand with DoesNotEqual gives true != true, a plain one. Operators
                // outside these four leave the built filter unused.
                if ((f.Operator == OperatorType.And) ||
                    (f.Operator == OperatorType.Nand))
                {
                    andFilters.Add(epf);
                }
                if ((f.Operator == OperatorType.Or) ||
                     (f.Operator == OperatorType.Nor))
                {
                    orFilters.Add(epf);
                }
            }
            var filterList = new List<ElementFilter>();
            ElementFilter orGroup = null;
            if (orFilters.Count > 1)
            {
                orGroup = new LogicalOrFilter(orFilters);
            }

            else if (orFilters.Count == 1)
            {
                orGroup = orFilters.First();
            }

            if (andFilters.Count > 1)
            {
                var epfAnd = new LogicalAndFilter(andFilters);
                filterList.Add(epfAnd);
            }
            else if (andFilters.Count == 1)
            {
                filterList.Add(andFilters.First());
            }

            // Category names that yield no Category in this document are dropped; if any resolve,
            // one category rule over all of them joins the AND list.
            if (categoryNames != null && categoryNames.Count() > 0)
            {
                var catFilters = new List<ElementId>();
                foreach (var cw in categoryNames)
                {
                    if (document.Settings.Categories[cw] is Category cat)
                    {
                        catFilters.Add(cat.Id);
                    }
                }
                if (catFilters.Count > 0)
                {
                    var catFilter = new FilterCategoryRule(catFilters);
                    var epfCategory = new ElementParameterFilter(catFilter);
                    filterList.Add(epfCategory);
                }
            }

            ElementFilter final = null;
            if (filterList.Count > 1)
            {
                final = new LogicalAndFilter(filterList);
            }
            if (filterList.Count == 1)
            {
                final = filterList.First();
            }

            // Filters A(And), B(Or) and C(Or) with one category give LogicalAnd(LogicalAnd(A,
            // category), LogicalOr(B, C)). With only B and no category, the result is just B.
            if (final != null && orGroup != null)
            {
                final = new LogicalAndFilter(final, orGroup);
            }
            if (filterList.Count == 0 && orGroup != null)
            {
                final = orGroup;
            }

            return final;
        }
    }
}
