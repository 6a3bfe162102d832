// Revit API stand-in (see RevitAPI.cs): element filters, parameter rules and the collector that
// applies them to the document's elements.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;

namespace Autodesk.Revit.DB
{
    public abstract class ElementFilter
    {
        public abstract bool PassesFilter(Element element);
    }

    public class ElementClassFilter : ElementFilter
    {
        private readonly Type m_type;

        public ElementClassFilter(Type type)
        {
            if (type == null || !typeof(Element).IsAssignableFrom(type) || type == typeof(Architecture.Room) || type == typeof(Mechanical.Space))
                throw new Exceptions.ArgumentException("The type " + type + " cannot be used in an ElementClassFilter.");
            m_type = type;
        }

        public override bool PassesFilter(Element element) => m_type.IsInstanceOfType(element);
    }

    public class ElementCategoryFilter : ElementFilter
    {
        private readonly ElementId m_categoryId;
        public ElementCategoryFilter(ElementId categoryId) { m_categoryId = categoryId; }
        public override bool PassesFilter(Element element) => element.Category != null && element.Category.Id == m_categoryId;
    }

    /// <summary>Passes the family symbol with this id and the family instances of it.</summary>
    public class FamilySymbolFilter : ElementFilter
    {
        private readonly ElementId m_symbolId;
        public FamilySymbolFilter(ElementId symbolId) { m_symbolId = symbolId; }
        public override bool PassesFilter(Element element) =>
            (element is FamilySymbol && element.Id == m_symbolId) || (element is FamilyInstance fi && fi.Symbol.Id == m_symbolId);
    }

    /// <summary>Passes the family instances of the given symbol.</summary>
    public class FamilyInstanceFilter : ElementFilter
    {
        private readonly ElementId m_symbolId;
        public FamilyInstanceFilter(Document document, ElementId familySymbolId) { m_symbolId = familySymbolId; }
        public override bool PassesFilter(Element element) => element is FamilyInstance fi && fi.Symbol.Id == m_symbolId;
    }

    public class ElementIntersectsSolidFilter : ElementFilter
    {
        private readonly Solid m_solid;
        private readonly bool m_inverted;
        public ElementIntersectsSolidFilter(Solid solid, bool inverted = false) { m_solid = solid; m_inverted = inverted; }
        public override bool PassesFilter(Element element) => element.Solid != null && m_solid.Intersects(element.Solid) != m_inverted;
    }

    /// <summary>Passes elements whose parameters satisfy every rule; an inverted filter passes the elements
    /// that have the parameter and fail a rule. Elements without the parameter never pass.</summary>
    public class ElementParameterFilter : ElementFilter
    {
        private readonly IList<FilterRule> m_rules;
        private readonly bool m_inverted;

        public ElementParameterFilter(FilterRule rule) : this(rule, false) { }
        public ElementParameterFilter(FilterRule rule, bool inverted) : this(new List<FilterRule> { rule }, inverted) { }
        public ElementParameterFilter(IList<FilterRule> rules, bool inverted = false)
        {
            if (rules == null || rules.Any(r => r == null)) throw new Exceptions.ArgumentException("A filter rule is null.");
            m_rules = rules; m_inverted = inverted;
        }

        public override bool PassesFilter(Element element)
        {
            foreach (var rule in m_rules)
            {
                var result = rule.Evaluate(element);
                if (result == null) return false;
                if (result.Value == m_inverted) return false;
            }
            return true;
        }
    }

    public class LogicalAndFilter : ElementFilter
    {
        private readonly List<ElementFilter> m_filters;
        public LogicalAndFilter(ElementFilter filter1, ElementFilter filter2) : this(new List<ElementFilter> { filter1, filter2 }) { }
        public LogicalAndFilter(IList<ElementFilter> filters)
        {
            if (filters == null || filters.Count == 0 || filters.Any(f => f == null)) throw new Exceptions.ArgumentException("The filter list is empty or holds null.");
            m_filters = filters.ToList();
        }
        public override bool PassesFilter(Element element) => m_filters.All(f => f.PassesFilter(element));
    }

    public class LogicalOrFilter : ElementFilter
    {
        private readonly List<ElementFilter> m_filters;
        public LogicalOrFilter(ElementFilter filter1, ElementFilter filter2) : this(new List<ElementFilter> { filter1, filter2 }) { }
        public LogicalOrFilter(IList<ElementFilter> filters)
        {
            if (filters == null || filters.Count == 0 || filters.Any(f => f == null)) throw new Exceptions.ArgumentException("The filter list is empty or holds null.");
            m_filters = filters.ToList();
        }
        public override bool PassesFilter(Element element) => m_filters.Any(f => f.PassesFilter(element));
    }

    // ---------------------------------------------------------------- rules

    public abstract class FilterableValueProvider
    {
        internal abstract Parameter Find(Element element);
    }

    public class ParameterValueProvider : FilterableValueProvider
    {
        public ParameterValueProvider(ElementId parameter) { Parameter = parameter; }
        public ElementId Parameter { get; }
        internal override Parameter Find(Element element) => element.GetParameterById(Parameter);

        private bool Has(Element e, StorageType t) { var p = Find(e); return p != null && p.StorageType == t; }
        public bool IsIntegerValueSupported(Element element) => Has(element, StorageType.Integer);
        public bool IsDoubleValueSupported(Element element) => Has(element, StorageType.Double);
        public bool IsStringValueSupported(Element element) => Has(element, StorageType.String);
        public bool IsElementIdValueSupported(Element element) => Has(element, StorageType.ElementId);
        public int GetIntegerValue(Element element) => Find(element).AsInteger();
        public double GetDoubleValue(Element element) => Find(element).AsDouble();
        public string GetStringValue(Element element) => Find(element).AsString();
        public ElementId GetElementIdValue(Element element) => Find(element).AsElementId();
    }

    public abstract class FilterRule
    {
        /// <summary>Null when the element has no parameter the rule can read.</summary>
        internal abstract bool? Evaluate(Element element);
    }

    public abstract class FilterNumericRuleEvaluator
    {
        internal abstract bool Evaluate(double value, double ruleValue, double epsilon);
    }

    public class FilterNumericEquals : FilterNumericRuleEvaluator
    {
        internal override bool Evaluate(double v, double r, double e) => Math.Abs(v - r) <= e;
    }

    public class FilterNumericGreater : FilterNumericRuleEvaluator
    {
        internal override bool Evaluate(double v, double r, double e) => v - r > e;
    }

    public class FilterNumericGreaterOrEqual : FilterNumericRuleEvaluator
    {
        internal override bool Evaluate(double v, double r, double e) => v - r >= -e;
    }

    public class FilterNumericLess : FilterNumericRuleEvaluator
    {
        internal override bool Evaluate(double v, double r, double e) => r - v > e;
    }

    public class FilterNumericLessOrEqual : FilterNumericRuleEvaluator
    {
        internal override bool Evaluate(double v, double r, double e) => r - v >= -e;
    }

    public abstract class FilterStringRuleEvaluator
    {
        internal abstract bool Evaluate(string value, string ruleValue, bool caseSensitive);

        protected static int Compare(string a, string b, bool caseSensitive) =>
            string.Compare(a, b, CultureInfo.InvariantCulture, caseSensitive ? CompareOptions.None : CompareOptions.IgnoreCase);

        protected static StringComparison Comparison(bool caseSensitive) =>
            caseSensitive ? StringComparison.Ordinal : StringComparison.OrdinalIgnoreCase;
    }

    public class FilterStringEquals : FilterStringRuleEvaluator
    {
        internal override bool Evaluate(string v, string r, bool cs) => string.Equals(v, r, Comparison(cs));
    }

    public class FilterStringBeginsWith : FilterStringRuleEvaluator
    {
        internal override bool Evaluate(string v, string r, bool cs) => v.StartsWith(r, Comparison(cs));
    }

    public class FilterStringContains : FilterStringRuleEvaluator
    {
        internal override bool Evaluate(string v, string r, bool cs) => v.IndexOf(r, Comparison(cs)) >= 0;
    }

    public class FilterStringEndsWith : FilterStringRuleEvaluator
    {
        internal override bool Evaluate(string v, string r, bool cs) => v.EndsWith(r, Comparison(cs));
    }

    public class FilterStringGreater : FilterStringRuleEvaluator
    {
        internal override bool Evaluate(string v, string r, bool cs) => Compare(v, r, cs) > 0;
    }

    public class FilterStringGreaterOrEqual : FilterStringRuleEvaluator
    {
        internal override bool Evaluate(string v, string r, bool cs) => Compare(v, r, cs) >= 0;
    }

    public class FilterStringLess : FilterStringRuleEvaluator
    {
        internal override bool Evaluate(string v, string r, bool cs) => Compare(v, r, cs) < 0;
    }

    public class FilterStringLessOrEqual : FilterStringRuleEvaluator
    {
        internal override bool Evaluate(string v, string r, bool cs) => Compare(v, r, cs) <= 0;
    }

    /// <summary>Integer rule; it also reads element-id parameters as their integer value.</summary>
    public class FilterIntegerRule : FilterRule
    {
        private readonly FilterableValueProvider m_provider;
        private readonly FilterNumericRuleEvaluator m_evaluator;
        private readonly int m_value;

        public FilterIntegerRule(FilterableValueProvider valueProvider, FilterNumericRuleEvaluator evaluator, int ruleValue)
        {
            m_provider = valueProvider; m_evaluator = evaluator; m_value = ruleValue;
        }

        internal override bool? Evaluate(Element element)
        {
            var p = m_provider.Find(element);
            if (p == null) return null;
            if (p.StorageType == StorageType.Integer) return m_evaluator.Evaluate(p.AsInteger(), m_value, 0);
            if (p.StorageType == StorageType.ElementId) return m_evaluator.Evaluate(p.AsElementId().IntegerValue, m_value, 0);
            return null;
        }
    }

    public class FilterDoubleRule : FilterRule
    {
        private readonly FilterableValueProvider m_provider;
        private readonly FilterNumericRuleEvaluator m_evaluator;
        private readonly double m_value, m_epsilon;

        public FilterDoubleRule(FilterableValueProvider valueProvider, FilterNumericRuleEvaluator evaluator, double ruleValue, double epsilon)
        {
            m_provider = valueProvider; m_evaluator = evaluator; m_value = ruleValue; m_epsilon = epsilon;
        }

        internal override bool? Evaluate(Element element)
        {
            var p = m_provider.Find(element);
            if (p == null || p.StorageType != StorageType.Double) return null;
            return m_evaluator.Evaluate(p.AsDouble(), m_value, m_epsilon);
        }
    }

    public class FilterElementIdRule : FilterRule
    {
        private readonly FilterableValueProvider m_provider;
        private readonly FilterNumericRuleEvaluator m_evaluator;
        private readonly ElementId m_value;

        public FilterElementIdRule(FilterableValueProvider valueProvider, FilterNumericRuleEvaluator evaluator, ElementId ruleValue)
        {
            m_provider = valueProvider; m_evaluator = evaluator; m_value = ruleValue;
        }

        internal override bool? Evaluate(Element element)
        {
            var p = m_provider.Find(element);
            if (p == null || p.StorageType != StorageType.ElementId) return null;
            return m_evaluator.Evaluate(p.AsElementId().IntegerValue, m_value.IntegerValue, 0);
        }
    }

    /// <summary>String rule; a parameter without a value reads as the empty string.</summary>
    public class FilterStringRule : FilterRule
    {
        private readonly FilterableValueProvider m_provider;
        private readonly FilterStringRuleEvaluator m_evaluator;
        private readonly string m_value;
        private readonly bool m_caseSensitive;

        public FilterStringRule(FilterableValueProvider valueProvider, FilterStringRuleEvaluator evaluator, string ruleString, bool caseSensitive)
        {
            m_provider = valueProvider; m_evaluator = evaluator; m_value = ruleString ?? string.Empty; m_caseSensitive = caseSensitive;
        }

        internal override bool? Evaluate(Element element)
        {
            var p = m_provider.Find(element);
            if (p == null || p.StorageType != StorageType.String) return null;
            return m_evaluator.Evaluate(p.AsString() ?? string.Empty, m_value, m_caseSensitive);
        }
    }

    /// <summary>Passes elements whose category is one of the given ones.</summary>
    public class FilterCategoryRule : FilterRule
    {
        private readonly List<ElementId> m_categories;
        public FilterCategoryRule(ICollection<ElementId> categories) { m_categories = categories.ToList(); }
        internal override bool? Evaluate(Element element) => element.Category == null ? (bool?)null : m_categories.Contains(element.Category.Id);
    }

    // ---------------------------------------------------------------- collector

    public class FilteredElementCollector : IEnumerable<Element>
    {
        private readonly Document m_document;
        private readonly List<Func<Element, bool>> m_filters = new List<Func<Element, bool>>();

        public FilteredElementCollector(Document document) { m_document = document ?? throw new Exceptions.ArgumentException("The document is null."); }

        public FilteredElementCollector WherePasses(ElementFilter filter)
        {
            if (filter == null) throw new Exceptions.ArgumentException("The filter is null.");
            m_filters.Add(filter.PassesFilter);
            return this;
        }

        public FilteredElementCollector OfClass(Type type) => WherePasses(new ElementClassFilter(type));
        public FilteredElementCollector OfCategoryId(ElementId categoryId) => WherePasses(new ElementCategoryFilter(categoryId));
        public FilteredElementCollector WhereElementIsElementType() { m_filters.Add(e => e.IsElementType); return this; }
        public FilteredElementCollector WhereElementIsNotElementType() { m_filters.Add(e => !e.IsElementType); return this; }

        public Element FirstElement() => this.FirstOrDefault();
        public IList<Element> ToElements() => this.ToList();
        public ICollection<ElementId> ToElementIds() => this.Select(e => e.Id).ToList();

        public IEnumerator<Element> GetEnumerator() =>
            m_document.AllElements.Where(e => m_filters.All(f => f(e))).GetEnumerator();

        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    // ---------------------------------------------------------------- filterable categories and parameters

    public static class ParameterFilterUtilities
    {
        public static ICollection<ElementId> GetAllFilterableCategories() =>
            Category.Registered.Where(c => c.CategoryType == CategoryType.Model).Select(c => c.Id).ToList();

        public static ICollection<ElementId> RemoveUnfilterableCategories(ICollection<ElementId> categories)
        {
            var filterable = GetAllFilterableCategories();
            return categories.Where(filterable.Contains).ToList();
        }

        /// <summary>Ids of the parameters that the elements of every given category carry.</summary>
        public static ICollection<ElementId> GetFilterableParametersInCommon(Document document, ICollection<ElementId> categories)
        {
            HashSet<ElementId> common = null;
            foreach (var categoryId in categories)
            {
                var ids = new HashSet<ElementId>(new FilteredElementCollector(document).OfCategoryId(categoryId)
                    .SelectMany(e => e.Parameters.Cast<Parameter>().Select(p => p.Id)));
                if (common == null) common = ids; else common.IntersectWith(ids);
            }
            return common?.ToList() ?? new List<ElementId>();
        }
    }
}
