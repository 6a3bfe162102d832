using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Keeps the given elements (by unique id or ElementId) whose category is of one of the given
    /// category types.
    /// </summary>
    public class FilterElementByCategoryTypeQueryHandler : IQueryHandler<FilterElementByCategoryTypeQuery, List<CW_ElementMinimal>>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;
        private readonly ICategoryRevitInteractor m_categoryRevitInteractor;

        public FilterElementByCategoryTypeQueryHandler(IElementRevitInteractor elementRevitInteractor,
            ICategoryRevitInteractor categoryRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
            m_categoryRevitInteractor = categoryRevitInteractor;
        }

        public List<CW_ElementMinimal> Handle(FilterElementByCategoryTypeQuery query)
        {
            var categoryIds = m_categoryRevitInteractor.Get(new List<string> { query.DocumentTitle }, string.Empty, false, query.CategoryTypes)
                .Select(category => category.Id.IntegerValue)
                .ToList();

            var ids = query.ElementIds.ToList();
            return m_elementRevitInteractor.GetLight(query.DocumentTitle, string.Empty)
                .Where(element => (ids.Contains(element.UniqueId) || ids.Contains(element.Id.ToString()))
                                  && categoryIds.Contains(element.CategoryId))
                .Select(ElementMinimalQueryHandler.ToMinimal)
                .ToList();
        }
    }
}
