/*
 * Turns a compare type and a value string into a Revit FilterRule whose value type follows the
 * parameter's storage type. Numeric and element id rules use a numeric evaluator and string rules
 * a string evaluator. Each evaluator lookup falls back to equality for compare types it does not
 * map.
 */
using System.Globalization;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Enums;

namespace RevitInteractionLibrary.Filtering
{
    public class FilterRuleProvider
    {
        /// <summary>
        /// Compare types with no numeric case here, such as Contains or DoesNotEqual, reach the
        /// Equals fallback; FilterUtils then inverts the rule for DoesNotEqual.
        /// </summary>
        public static FilterNumericRuleEvaluator GetNumericRuleEvaluator(CompareType compareType)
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

        /// <summary>
        /// Ordering comparisons are mapped as well as text ones; DoesNotEqual and any other
        /// unmapped type give FilterStringEquals.
        /// </summary>
        public static FilterStringRuleEvaluator GetStringRuleEvaluator(CompareType compareType)
        {
            switch (compareType)
            {
                case CompareType.Equals:
                    return new FilterStringEquals();

                case CompareType.BeginsWith:
                    return new FilterStringBeginsWith();

                case CompareType.Contains:
                    return new FilterStringContains();

                case CompareType.EndsWith:
                    return new FilterStringEndsWith();

                case CompareType.Greater:
                    return new FilterStringGreater();

                case CompareType.GreaterOrEqual:
                    return new FilterStringGreaterOrEqual();

                case CompareType.Less:
                    return new FilterStringLess();

                case CompareType.LessOrEqual:
                    return new FilterStringLessOrEqual();
            }

            return new FilterStringEquals();
        }

        public static FilterRule GetFilterRule(
            string value, FilterableValueProvider fvp, StorageType storageType, CompareType compareType)
        {
            switch (storageType)
            {
                case StorageType.Integer:
                    // int.Parse uses the current culture and throws FormatException for
                    // non-integer text such as "2.5".
                    return new FilterIntegerRule(
                        fvp, GetNumericRuleEvaluator(compareType), int.Parse(value));

                case StorageType.Double:
                    // NumberStyles.Any with InvariantCulture makes "1,000.5" give 1000.5 on any
                    // machine; 0.000001 is the tolerance the rule compares within.
                    return new FilterDoubleRule(
                        fvp, GetNumericRuleEvaluator(compareType),
                        double.Parse(value, NumberStyles.Any, CultureInfo.InvariantCulture), 0.000001);

                case StorageType.String:
                    // The false argument makes the string comparison case-insensitive.
                    return new FilterStringRule(
                        fvp, GetStringRuleEvaluator(compareType), value, false);

                case StorageType.ElementId:
                    // The text is parsed as an integer id and compared with the numeric evaluator,
                    // so Greater or Less order ids by integer value.
                    return new FilterElementIdRule(
                        fvp, GetNumericRuleEvaluator(compareType), new ElementId(int.Parse(value)));
            }

            // Any other storage type, such as None, yields no rule.
            return null;
        }
    }
}
