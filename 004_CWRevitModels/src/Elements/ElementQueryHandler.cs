using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Fetches full element models by document title and unique id.
    /// </summary>
    public class ElementQueryHandler : IQueryHandler<ElementQuery, List<CW_Element>>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public ElementQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public List<CW_Element> Handle(ElementQuery query)
        {
            var elements = m_elementRevitInteractor.Get(query.DocumentTitle, query.UniqueId);
            return elements?.ToList();
        }
    }
}
