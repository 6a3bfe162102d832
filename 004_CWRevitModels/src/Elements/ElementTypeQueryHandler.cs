using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Fetches the type element of an instance.
    /// </summary>
    public class ElementTypeQueryHandler : IQueryHandler<ElementTypeQuery, CW_ElementLight>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public ElementTypeQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public CW_ElementLight Handle(ElementTypeQuery query)
        {
            return m_elementRevitInteractor.GetElementType(query.DocumentTitle, query.InstanceId);
        }
    }
}
