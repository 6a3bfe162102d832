/*
 * Answers DefinitionsWithinCategoriesQuery by forwarding its document title and category names to
 * the definition interactor and returning the result as a list.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Definitions
{
    public class DefinitionsWithinCategoriesQueryHandler : IQueryHandler<DefinitionsWithinCategoriesQuery, List<CW_Definition>>
    {
        private readonly IDefinitionRevitInteractor m_definitionRevitInteractor;
        public DefinitionsWithinCategoriesQueryHandler(IDefinitionRevitInteractor definitionRevitInteractor)
        {
            m_definitionRevitInteractor = definitionRevitInteractor;
        }
        public List<CW_Definition> Handle(DefinitionsWithinCategoriesQuery query)
        {
            var definitions = m_definitionRevitInteractor.GetDefinitionsWithinCategories(query.DocumentTitle, query.CategoryNames);
            // A null from the interactor comes back as null through ?.; otherwise the definitions
            // are copied into a list.
            return definitions?.ToList();
        }
    }
}
