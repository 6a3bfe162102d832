/*
 * Answers AllInstanceDefinitionsQuery by forwarding its document titles, category names and
 * element flag to the definition interactor and returning the definitions as a list.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Definitions
{
    public class AllInstanceDefinitionsQueryHandler : IQueryHandler<AllInstanceDefinitionsQuery, List<CW_Definition>>
    {
        private readonly IDefinitionRevitInteractor m_definitionRevitInteractor;
        public AllInstanceDefinitionsQueryHandler(IDefinitionRevitInteractor definitionRevitInteractor)
        {
            m_definitionRevitInteractor = definitionRevitInteractor;
        }
        public List<CW_Definition> Handle(AllInstanceDefinitionsQuery query)
        {
            var definitions = m_definitionRevitInteractor.GetAllInstanceDefinitions(query.DocumentTitles, query.CategoryNames, query.MustHaveElements);
            // ?. keeps a null from the interactor as null; otherwise the definitions are
            // materialized into a list.
            return definitions?.ToList();
        }
    }
}
