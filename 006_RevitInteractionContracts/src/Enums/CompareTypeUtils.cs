using System.Collections.Generic;

namespace RevitInteractionContracts.Enums
{
    /// <summary>
    /// The compare types a filter rule accepts for each kind of parameter storage: numbers and
    /// element ids use the numeric rules, text also the string ones.
    /// </summary>
    public static class CompareTypeUtils
    {
        public static IEnumerable<CompareType> NumericCompareTypes { get; } = new List<CompareType>
        {
            CompareType.Equals, CompareType.Greater, CompareType.GreaterOrEqual, CompareType.Less, CompareType.LessOrEqual
        };

        public static IEnumerable<CompareType> StringCompareTypes { get; } = new List<CompareType>
        {
            CompareType.Equals, CompareType.BeginsWith, CompareType.Contains, CompareType.EndsWith,
            CompareType.Greater, CompareType.GreaterOrEqual, CompareType.Less, CompareType.LessOrEqual
        };

        public static IEnumerable<CompareType> ElementIdCompareTypes { get; } = new List<CompareType>
        {
            CompareType.Equals, CompareType.Greater, CompareType.GreaterOrEqual, CompareType.Less, CompareType.LessOrEqual
        };
    }
}
