using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Per document, finds the ids of the named categories and keeps the light elements whose
    /// category is among them, or, inverted, those whose category is not.
    /// </summary>
    public class ElementsInCategoriesQueryHandler : IQueryHandler<ElementsInCategoriesQuery, List<CW_ElementLight>>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;
        private readonly ICategoryRevitInteractor m_categoryRevitInteractor;

        public ElementsInCategoriesQueryHandler(IElementRevitInteractor elementRevitInteractor,
            ICategoryRevitInteractor categoryRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
            m_categoryRevitInteractor = categoryRevitInteractor;
        }

        public List<CW_ElementLight> Handle(ElementsInCategoriesQuery query)
        {
            var elements = new List<CW_ElementLight>();
            foreach (var documentTitle in query.DocumentTitles)
            {
                var categoryIds = m_categoryRevitInteractor.Get(new List<string> { documentTitle }, string.Empty, false, null)
                    .Where(category => query.Categories.Contains(category.Name))
                    .Select(category => category.Id.IntegerValue)
                    .ToList();

                elements.AddRange(m_elementRevitInteractor.GetLight(documentTitle, string.Empty)
                    .Where(element => categoryIds.Contains(element.CategoryId) != query.Inverted));
            }
            return elements;
        }
    }
}
