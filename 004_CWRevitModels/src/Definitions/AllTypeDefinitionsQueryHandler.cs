using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Definitions
{
    /// <summary>
    /// Answers AllTypeDefinitionsQuery by passing every query field straight to the definition
    /// interactor.
    /// </summary>
    public class AllTypeDefinitionsQueryHandler : IQueryHandler<AllTypeDefinitionsQuery, List<CW_Definition>>
    {
        private readonly IDefinitionRevitInteractor m_definitionRevitInteractor;
        public AllTypeDefinitionsQueryHandler(IDefinitionRevitInteractor definitionRevitInteractor)
        {
            m_definitionRevitInteractor = definitionRevitInteractor;
        }
        public List<CW_Definition> Handle(AllTypeDefinitionsQuery query)
        {
            var definitions = m_definitionRevitInteractor.GetAllTypeDefinitions(query.DocumentTitles, query.CategoryNames, query.MustHaveElements);
            return definitions?.ToList();
        }
    }
}
