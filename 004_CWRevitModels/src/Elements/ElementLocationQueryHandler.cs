using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Fetches the location of an element.
    /// </summary>
    public class ElementLocationQueryHandler : IQueryHandler<ElementLocationQuery, CW_Location>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public ElementLocationQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public CW_Location Handle(ElementLocationQuery query)
        {
            return m_elementRevitInteractor.GetElementLocation(query.DocumentTitle, query.Id);
        }
    }
}
