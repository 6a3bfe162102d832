/*
 * Declares the async definition lookups: three GetAsync overloads keyed by Guid, integer id or
 * name, and list lookups over categories for instance, type and built-in parameter definitions.
 * The list lookups take several document titles or a single one depending on the method.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Models;

namespace CW_Revit.Models.Definitions
{
    public interface IDefinitionService
    {
        /// <summary>
        /// The three GetAsync overloads share a name, so the key's static type decides which one is
        /// called and which model type comes back.
        /// </summary>
        Task<CW_ExternalDefinition> GetAsync(string documentTitle, Guid guid);
        Task<CW_InternalDefinition> GetAsync(string documentTitle, int id);
        Task<CW_Definition> GetAsync(string documentTitle, string name);
        Task<IEnumerable<CW_Definition>> GetAllInstanceDefinitionsAsync(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements);
        Task<IEnumerable<CW_Definition>> GetAllTypeDefinitionsAsync(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements);
        Task<IEnumerable<CW_Definition>> GetAllBuiltInParameterDefinitionsAsync(string documentTitles, IEnumerable<string> categoryNames);
        Task<IEnumerable<CW_Definition>> GetDefinitionsWithinCategoriesAsync(string documentTitle, IEnumerable<string> categoryNames);
    }
}
