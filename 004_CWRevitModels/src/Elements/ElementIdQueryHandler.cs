using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Fetches one full element model by its ElementId.
    /// </summary>
    public class ElementIdQueryHandler : IQueryHandler<ElementIdQuery, CW_Element>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public ElementIdQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public CW_Element Handle(ElementIdQuery query)
        {
            // The interactor takes the id before the title.
            return m_elementRevitInteractor.GetElementById(query.Id, query.DocumentTitle);
        }
    }
}
