using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Builds minimal element models from the light ones of the element interactor.
    /// </summary>
    public class ElementMinimalQueryHandler : IQueryHandler<ElementMinimalQuery, List<CW_ElementMinimal>>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public ElementMinimalQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public List<CW_ElementMinimal> Handle(ElementMinimalQuery query)
        {
            var elements = m_elementRevitInteractor.GetLight(query.DocumentTitle, query.Id);
            return elements?.Select(ToMinimal).ToList();
        }

        /// <summary>
        /// The minimal model keeps the light model's ids, name and document title.
        /// </summary>
        internal static CW_ElementMinimal ToMinimal(RevitInteractionContracts.LightModels.CW_ElementLight element)
        {
            return new CW_ElementMinimal
            {
                DocumentTitle = element.DocumentTitle,
                UniqueId = element.UniqueId,
                Id = element.Id,
                Name = element.Name
            };
        }
    }
}
