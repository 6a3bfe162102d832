/*
 * Answers DefinitionIdQuery by asking the definition interactor for the definition with the
 * query's integer id in the titled document.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Definitions
{
    public class DefinitionIdQueryHandler : IQueryHandler<DefinitionIdQuery, CW_InternalDefinition>
    {
        private readonly IDefinitionRevitInteractor m_definitionRevitInteractor;
        public DefinitionIdQueryHandler(IDefinitionRevitInteractor definitionRevitInteractor)
        {
            m_definitionRevitInteractor = definitionRevitInteractor;
        }
        public CW_InternalDefinition Handle(DefinitionIdQuery query)
        {
            // The int argument selects the interactor's Get overload that returns
            // CW_InternalDefinition.
            var definition = m_definitionRevitInteractor.Get(query.DocumentTitle, query.Id);
            return definition;
        }
    }
}
