/*
 * Answers CategoryQuery by passing all four of its filters, in order, to the category interactor's
 * Get and returning the categories as a list.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Categories
{
    public class CategoryQueryHandler : IQueryHandler<CategoryQuery, List<CW_Category>>
    {
        private readonly ICategoryRevitInteractor m_categoryRevitInteractor;
        public CategoryQueryHandler(ICategoryRevitInteractor categoryRevitInteractor)
        {
            m_categoryRevitInteractor = categoryRevitInteractor;
        }
        public List<CW_Category> Handle(CategoryQuery query)
        {
            var categories = m_categoryRevitInteractor.Get(query.DocumentTitles, query.IdOrName, query.MustContainElements, query.categoryTypes);
            // A null result from the interactor is returned as null through ?.; any other result
            // is copied into a list.
            return categories?.ToList();
        }
    }
}
