/*
 * Looks up family symbols in a document and reports whether any element uses a given symbol. Get
 * and GetLight share one lookup: every FamilySymbol when the id is null or empty, otherwise the
 * single element found by unique id. They differ only in which converter method fills the returned
 * model. FamilySymbolHasInstances filters elements on their type-id parameter instead of walking
 * instances.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class FamilySymbolRevitInteractor : RevitInteractorBase, IFamilySymbolRevitInteractor
    {
        public bool FamilySymbolHasInstances(string documentTitle, int symbolId)
        {
            var document = GetDocument(documentTitle);

            //BuiltInPrameter SYMBOL_ID_PARAM (-1002000) - The ID of the element’s Type element.
            var pvp = new ParameterValueProvider(new ElementId((int)BuiltInParameter.SYMBOL_ID_PARAM));
            // Matches elements whose SYMBOL_ID_PARAM equals symbolId; an id no element references
            // gives an empty collector and false.
            var numericEquals = new FilterNumericEquals();
            var ruleValue = new FilterElementIdRule(pvp, numericEquals, new ElementId(symbolId));
            var filter = new ElementParameterFilter(ruleValue);
            var collector = new FilteredElementCollector(document).WherePasses(filter);
            // Count() walks the whole collector; any single match, e.g. one of three instances,
            // makes the result true.
            return collector.Count() > 0;
        }

        public IEnumerable<CW_FamilySymbol> Get(string documentTitle, string uniqueId)
        {

            var document = GetDocument(documentTitle);
            var familySymbols = new List<CW_FamilySymbol>();
            var unwrappedSymbols = new List<Element>();
            if (string.IsNullOrEmpty(uniqueId))
            {
                unwrappedSymbols = new FilteredElementCollector(document)
                    .WherePasses(new ElementClassFilter(typeof(FamilySymbol)))
                    .ToList();
            }
            else
            {
                var element = document.GetElement(uniqueId);
                if (element != null) unwrappedSymbols.Add(element);
            }

            // The foreach casts each element to FamilySymbol, so the unique id must name a family
            // symbol.
            foreach (FamilySymbol symbol in unwrappedSymbols)
            {
                var wrappedSymbol = RvtToCwConverter.SetFamilySymbolData(new CW_FamilySymbol(), symbol);
                familySymbols.Add(wrappedSymbol);
            }
            return familySymbols;
        }

        /// <summary>
        /// Same lookup as Get, filled with SetFamilySymbolLightData to build the smaller model.
        /// </summary>
        public IEnumerable<CW_FamilySymbolLight> GetLight(string documentTitle, string uniqueId)
        {
            var document = GetDocument(documentTitle);
            var familySymbols = new List<CW_FamilySymbolLight>();
            var unwrappedSymbols = new List<Element>();
            if (string.IsNullOrEmpty(uniqueId))
            {
                unwrappedSymbols = new FilteredElementCollector(document)
                    .WherePasses(new ElementClassFilter(typeof(FamilySymbol)))
                    .ToList();
            }
            else
            {
                var element = document.GetElement(uniqueId);
                if (element != null) unwrappedSymbols.Add(element);
            }

            foreach (FamilySymbol symbol in unwrappedSymbols)
            {
                var wrappedSymbol = RvtToCwConverter.SetFamilySymbolLightData(new CW_FamilySymbolLight(), symbol);
                familySymbols.Add(wrappedSymbol);
            }
            return familySymbols;
        }
    }
}
