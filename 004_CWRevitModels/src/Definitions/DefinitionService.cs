/*
 * Exposes parameter definition lookups as async methods, each turning its arguments into one query
 * object and awaiting the query executor's HandleAsync. The three GetAsync overloads differ only
 * by key type and return different models: a Guid gives a CW_ExternalDefinition, an int gives a
 * CW_InternalDefinition and a string name gives a CW_Definition. The list lookups return the
 * handler's List as an IEnumerable. Results pass through without any checking here.
 */
using RevitInteractionContracts.Query;
using System.Threading.Tasks;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System;
using RevitInteractionContracts.Command;

namespace CW_Revit.Models.Definitions
{
    public class DefinitionService : IDefinitionService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;
        public DefinitionService(IQueryExecutor queryExecutor, ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        /// <summary>
        /// Overload resolution picks this method for a Guid argument, for example GetAsync(title,
        /// someGuid).
        /// </summary>
        public async Task<CW_ExternalDefinition> GetAsync(string documentTitle, Guid guid)
        {
            var result = await m_queryExecutor.HandleAsync<CW_ExternalDefinition>(new DefinitionGuidQuery { DocumentTitle = documentTitle, Guid = guid });
            return result;
        }

        /// <summary>
        /// An int argument such as GetAsync(title, 42) picks this overload and yields an internal
        /// definition.
        /// </summary>
        public async Task<CW_InternalDefinition> GetAsync(string documentTitle, int id)
        {
            var result = await m_queryExecutor.HandleAsync<CW_InternalDefinition>(new DefinitionIdQuery { DocumentTitle = documentTitle, Id = id });
            return result;
        }

        /// <summary>
        /// A string argument such as GetAsync(title, "Width") picks this overload and yields the
        /// base definition model.
        /// </summary>
        public async Task<CW_Definition> GetAsync(string documentTitle, string name)
        {
            var result = await m_queryExecutor.HandleAsync<CW_Definition>(new DefinitionNameQuery { DocumentTitle = documentTitle, Name = name });
            return result;
        }

        /// <summary>
        /// This variant takes a single document title and no element flag; the title is assigned to
        /// the query's DocumentTitles property.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetAllBuiltInParameterDefinitionsAsync(string documentTitle, IEnumerable<string> categoryNames)
        {
            var result = await m_queryExecutor.HandleAsync<List<CW_Definition>>(new AllBuiltInParameterDefinitionsQuery { DocumentTitles = documentTitle, CategoryNames = categoryNames});
            return result;
        }

        /// <summary>
        /// The mustHaveElements flag is copied into the query unchanged for the handler to pass to
        /// the interactor.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetAllInstanceDefinitionsAsync(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements)
        {
            var result = await m_queryExecutor.HandleAsync<List<CW_Definition>>(new AllInstanceDefinitionsQuery { DocumentTitles = documentTitles, CategoryNames = categoryNames, MustHaveElements = mustHaveElements });
            return result;
        }

        /// <summary>
        /// Takes the same arguments as the instance variant but sends AllTypeDefinitionsQuery.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetAllTypeDefinitionsAsync(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements)
        {
            var result = await m_queryExecutor.HandleAsync<List<CW_Definition>>(new AllTypeDefinitionsQuery { DocumentTitles = documentTitles, CategoryNames = categoryNames, MustHaveElements = mustHaveElements });
            return result;
        }

        /// <summary>
        /// Limits the lookup to one document and the given category names.
        /// </summary>
        public async Task<IEnumerable<CW_Definition>> GetDefinitionsWithinCategoriesAsync(string documentTitle, IEnumerable<string> categoryNames)
        {
            var result = await m_queryExecutor.HandleAsync<List<CW_Definition>>(new DefinitionsWithinCategoriesQuery { DocumentTitle = documentTitle, CategoryNames = categoryNames});
            return result;
        }
    }
}
