/*
 * Routes definition queries to IDefinitionService, choosing the service overload by key type: a
 * Guid returns a CW_ExternalDefinition, an int a CW_InternalDefinition, and a string name the
 * general CW_Definition. The GetAll instance and type queries each have three forms that converge
 * on one service method: a single title is wrapped in a one-item list, and a missing category list
 * becomes null. The built-in and within-categories queries take exactly one document title and
 * pass null when no categories are given. mustHaveElements defaults to false and is forwarded
 * unchanged where it exists.
 */
using CW_Revit.Models.Definitions;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Models;
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class DefinitionController : IDefinitionController
    {
        private readonly IDefinitionService m_definitionService;

        public DefinitionController(IDefinitionService definitionService)
        {
            m_definitionService = definitionService;
        }

        /// <summary>
        /// The Guid overload is resolved by C# at compile time, so passing a Guid rather than its
        /// string form decides which service call runs.
        /// </summary>
        public async Task<CW_ExternalDefinition> Get(string documentTitle, Guid guid)
             => await m_definitionService.GetAsync(documentTitle, guid);

        public async Task<CW_InternalDefinition> Get(string documentTitle, int id)
             => await m_definitionService.GetAsync(documentTitle, id);

        /// <summary>
        /// A string is matched as a name, not parsed as an id or a Guid.
        /// </summary>
        public async Task<CW_Definition> Get(string documentTitle, string name)
             => await m_definitionService.GetAsync(documentTitle, name);

        /// <summary>
        /// Null category names means the query is not narrowed by category.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetAllInstanceDefinitions(string documentTitle, bool mustHaveElements = false)
             => await m_definitionService.GetAllInstanceDefinitionsAsync(new List<string> { documentTitle }, null, mustHaveElements);

        public async Task<IEnumerable<CW_Definition>> GetAllInstanceDefinitions(IEnumerable<string> documentTitles, bool mustHaveElements = false)
             => await m_definitionService.GetAllInstanceDefinitionsAsync(documentTitles, null, mustHaveElements);

        public async Task<IEnumerable<CW_Definition>> GetAllInstanceDefinitions(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements = false)
             => await m_definitionService.GetAllInstanceDefinitionsAsync(documentTitles, categoryNames, mustHaveElements);

        /// <summary>
        /// Mirrors the instance-definition overloads above, but calls the type-definition service
        /// method.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetAllTypeDefinitions(string documentTitle, bool mustHaveElements = false)
             => await m_definitionService.GetAllTypeDefinitionsAsync(new List<string> { documentTitle }, null, mustHaveElements);

        public async Task<IEnumerable<CW_Definition>> GetAllTypeDefinitions(IEnumerable<string> documentTitles, bool mustHaveElements = false)
             => await m_definitionService.GetAllTypeDefinitionsAsync(documentTitles, null, mustHaveElements);

        public async Task<IEnumerable<CW_Definition>> GetAllTypeDefinitions(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements = false)
             => await m_definitionService.GetAllTypeDefinitionsAsync(documentTitles, categoryNames, mustHaveElements);

        /// <summary>
        /// Takes a single title, unlike the GetAll overloads that accept several.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetAllBuiltInParameterDefinitions(string documentTitle)
             => await m_definitionService.GetAllBuiltInParameterDefinitionsAsync(documentTitle, null);

        /// <summary>
        /// Despite its name, documentTitles is a single string and is forwarded as one title.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetAllBuiltInParameterDefinitions(string documentTitles, IEnumerable<string> categoryNames)
             => await m_definitionService.GetAllBuiltInParameterDefinitionsAsync(documentTitles, categoryNames);

        /// <summary>
        /// Null category names here too means no category restriction is passed to the service.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetDefinitionsWithinCategories(string documentTitle)
             => await m_definitionService.GetDefinitionsWithinCategoriesAsync(documentTitle, null);

        public async Task<IEnumerable<CW_Definition>> GetDefinitionsWithinCategories(string documentTitle, IEnumerable<string> categoryNames)
             => await m_definitionService.GetDefinitionsWithinCategoriesAsync(documentTitle, categoryNames);
    }
}
