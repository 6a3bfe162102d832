using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Fetches light element models by document title and unique id.
    /// </summary>
    public class ElementLightQueryHandler : IQueryHandler<ElementLightQuery, List<CW_ElementLight>>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public ElementLightQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public List<CW_ElementLight> Handle(ElementLightQuery query)
        {
            var elements = m_elementRevitInteractor.GetLight(query.DocumentTitle, query.UniqueId);
            return elements?.ToList();
        }
    }
}
