using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Fetches the elements intersecting the given element.
    /// </summary>
    public class GetIntersectingElementsQueryHandler : IQueryHandler<GetIntersectingElementsQuery, List<CW_ElementLight>>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public GetIntersectingElementsQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public List<CW_ElementLight> Handle(GetIntersectingElementsQuery query)
        {
            var elements = m_elementRevitInteractor.GetIntersectingElements(query.DocumentTitle, query.IntersectingUniqueId);
            return elements?.ToList();
        }
    }
}
