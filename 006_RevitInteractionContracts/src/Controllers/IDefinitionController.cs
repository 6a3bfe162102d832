using RevitInteractionContracts.Models;
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of DefinitionController.
    /// </summary>
    public interface IDefinitionController
    {
        Task<CW_ExternalDefinition> Get(string documentTitle, Guid guid);
        Task<CW_InternalDefinition> Get(string documentTitle, int id);
        Task<CW_Definition> Get(string documentTitle, string name);
        Task<IEnumerable<CW_Definition>> GetAllInstanceDefinitions(string documentTitle, bool mustHaveElements = false);
        Task<IEnumerable<CW_Definition>> GetAllInstanceDefinitions(IEnumerable<string> documentTitles, bool mustHaveElements = false);
        Task<IEnumerable<CW_Definition>> GetAllInstanceDefinitions(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements = false);
        Task<IEnumerable<CW_Definition>> GetAllTypeDefinitions(string documentTitle, bool mustHaveElements = false);
        Task<IEnumerable<CW_Definition>> GetAllTypeDefinitions(IEnumerable<string> documentTitles, bool mustHaveElements = false);
        Task<IEnumerable<CW_Definition>> GetAllTypeDefinitions(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements = false);
        Task<IEnumerable<CW_Definition>> GetAllBuiltInParameterDefinitions(string documentTitle);
        Task<IEnumerable<CW_Definition>> GetAllBuiltInParameterDefinitions(string documentTitles, IEnumerable<string> categoryNames);
        Task<IEnumerable<CW_Definition>> GetDefinitionsWithinCategories(string documentTitle);
        Task<IEnumerable<CW_Definition>> GetDefinitionsWithinCategories(string documentTitle, IEnumerable<string> categoryNames);
    }
}
