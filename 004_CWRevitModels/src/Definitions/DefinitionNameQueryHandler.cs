/*
 * Answers DefinitionNameQuery by asking the definition interactor for the definition with the
 * query's name in the titled document.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Definitions
{
    public class DefinitionNameQueryHandler : IQueryHandler<DefinitionNameQuery, CW_Definition>
    {
        private readonly IDefinitionRevitInteractor m_definitionRevitInteractor;
        public DefinitionNameQueryHandler(IDefinitionRevitInteractor definitionRevitInteractor)
        {
            m_definitionRevitInteractor = definitionRevitInteractor;
        }
        public CW_Definition Handle(DefinitionNameQuery query)
        {
            // The string argument selects the interactor's Get overload that returns
            // CW_Definition.
            var definition = m_definitionRevitInteractor.Get(query.DocumentTitle, query.Name);
            return definition;
        }
    }
}
