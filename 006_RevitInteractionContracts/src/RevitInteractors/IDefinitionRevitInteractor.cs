/*
 * Contract for looking up parameter definitions. Single lookups are overloaded by key type: a Guid
 * yields an external definition, an int id an internal one, and a name the base definition type.
 * Bulk methods list instance, type or built-in definitions for category names.
 */
using RevitInteractionContracts.Models;
using System;
using System.Collections.Generic;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IDefinitionRevitInteractor
    {
        CW_ExternalDefinition Get(string documentTitle, Guid guid);

        CW_InternalDefinition Get(string documentTitle, int id);

        CW_Definition Get(string documentTitle, string name);

        IEnumerable<CW_Definition> GetAllInstanceDefinitions(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements);
        
        IEnumerable<CW_Definition> GetAllTypeDefinitions(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements);

        /// <summary>
        /// Takes a single document title string, while the instance and type listings take several.
        /// </summary>
        IEnumerable<CW_Definition> GetAllBuiltInParameterDefinitions(string documentTitles, IEnumerable<string> categoryNames);

        IEnumerable<CW_Definition> GetDefinitionsWithinCategories(string documentTitle, IEnumerable<string> categoryNames);
    }
}
