/*
 * Finds family instances in given categories whose space or room satisfies a parameter rule.
 * Spatial elements passing the rule are gathered into a lookup by id. Each family instance's
 * space, then room, is checked against that lookup. The instance is kept when one matches, or, for
 * DoesNotEqual, when none matches.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Enums;

namespace RevitInteractionLibrary.Filtering.FilteredCollector
{
    public static class GetElementsBySpatialParameterValue
    {
        public static List<Element> GetElements(IEnumerable<ElementId> categoryIds,
                                                Document document,
                                                string parameterValue,
                                                ElementId parameterId,
                                                CompareType compareType,
                                                StorageType storageType)
        {
            var roomList = new List<SpatialElement>();

            var filterCategoryRule = new FilterCategoryRule(categoryIds.ToList());

            var ruleEvaluator = GetRuleEvaluator(compareType);
            var fvp = new ParameterValueProvider(parameterId);

            // For DoesNotEqual the rule is built as equality, because FilterRuleProvider has no
            // not-equal evaluator; the result is inverted per instance below.
            var filterRule = FilterRuleProvider.GetFilterRule(
                    parameterValue, fvp, storageType, compareType);

            // The categories limit only the instances; the parameter rule applies only to spatial
            // elements.
            var classes = new List<System.Type>() { typeof(FamilyInstance) };
            var collectorFamilyInstance = ElementCollector.ByClasses(document, classes).WherePasses(
                    new ElementParameterFilter(filterCategoryRule));

            classes = new List<System.Type>() { typeof(SpatialElement) };
            var collector = ElementCollector.ByClasses(document, classes).WherePasses(
                  new ElementParameterFilter(filterRule));
            // A lookup returns an empty sequence for a missing id, so FirstOrDefault() == null
            // means that spatial element did not pass the rule.
            var dict = collector.ToLookup(x => x.Id);
            var res = new List<Element>();
            foreach (var r in collectorFamilyInstance)
            {
                if (r is FamilyInstance fi)
                {
                    Autodesk.Revit.DB.Mechanical.Space space = null;
                    Autodesk.Revit.DB.Architecture.Room room = null;
                    // Any exception from reading Space is swallowed, leaving space null.
                    try
                    {
                        space = fi.Space;
                    } catch
                    {
                    }

                    // Space takes priority; the room is only checked when the space does not pass.
                    if (space == null || dict[space.Id].FirstOrDefault() == null)
                    {
                        try
                        {
                            room = fi.Room;
                        } catch
                        {
                        }
                    }
                    bool find = false;
                    if (space != null)
                    {
                        if (dict[space.Id].FirstOrDefault() != null)
                        {
                            find = true;
                        }
                    }
                    if (!find && room != null)
                    {
                        if (dict[room.Id].FirstOrDefault() != null)
                        {
                            find = true;
                        }
                    }
                    
                    // Example with Equals and value 101: an instance whose space has 101 is kept.
                    // With DoesNotEqual that same instance is dropped, while one in a room with
                    // 102, or with no space or room, is kept.
                    if (compareType == CompareType.DoesNotEqual)
                    {
                        if ((space == null && room == null) || (!find))
                        {
                            res.Add(r);
                        }
                    }
                    else
                    {
                        if (find)
                        {
                            res.Add(r);
                        }
                    }
                }
            }

            return res;
        }

        /// <summary>
        /// Uses the same mapping as FilterRuleProvider.GetNumericRuleEvaluator: unmapped types,
        /// DoesNotEqual included, give FilterNumericEquals.
        /// </summary>
        private static FilterNumericRuleEvaluator GetRuleEvaluator(CompareType compareType)
        {
            switch (compareType)
            {
                case CompareType.Equals:
                    return new FilterNumericEquals();

                case CompareType.Greater:
                    return new FilterNumericGreater();

                case CompareType.GreaterOrEqual:
                    return new FilterNumericGreaterOrEqual();

                case CompareType.Less:
                    return new FilterNumericLess();

                case CompareType.LessOrEqual:
                    return new FilterNumericLessOrEqual();
            }

            return new FilterNumericEquals();
        }
    }
}
