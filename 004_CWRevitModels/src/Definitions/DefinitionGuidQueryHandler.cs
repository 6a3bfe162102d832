/*
 * Answers DefinitionGuidQuery by asking the definition interactor for the definition with the
 * query's Guid in the titled document.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System;

namespace CW_Revit.Models.Definitions
{
    public class DefinitionGuidQueryHandler : IQueryHandler<DefinitionGuidQuery, CW_ExternalDefinition>
    {
        private readonly IDefinitionRevitInteractor m_definitionRevitInteractor;
        public DefinitionGuidQueryHandler(IDefinitionRevitInteractor definitionRevitInteractor)
        {
            m_definitionRevitInteractor = definitionRevitInteractor;
        }
        public CW_ExternalDefinition Handle(DefinitionGuidQuery query)
        {
            // The interactor's Get is overloaded; the Guid argument selects the lookup returning
            // CW_ExternalDefinition.
            var definition = m_definitionRevitInteractor.Get(query.DocumentTitle, query.Guid);
            return definition;
        }
    }
}
