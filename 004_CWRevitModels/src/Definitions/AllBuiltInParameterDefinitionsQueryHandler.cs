using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Definitions
{
    /// <summary>
    /// Answers AllBuiltInParameterDefinitionsQuery by passing its fields to the definition
    /// interactor.
    /// </summary>
    public class AllBuiltInParameterDefinitionsQueryHandler : IQueryHandler<AllBuiltInParameterDefinitionsQuery, List<CW_Definition>>
    {
        private readonly IDefinitionRevitInteractor m_definitionRevitInteractor;
        public AllBuiltInParameterDefinitionsQueryHandler(IDefinitionRevitInteractor definitionRevitInteractor)
        {
            m_definitionRevitInteractor = definitionRevitInteractor;
        }
        public List<CW_Definition> Handle(AllBuiltInParameterDefinitionsQuery query)
        {
            var definitions = m_definitionRevitInteractor.GetAllBuiltInParameterDefinitions(query.DocumentTitles, query.CategoryNames);
            return definitions?.ToList();
        }
    }
}
