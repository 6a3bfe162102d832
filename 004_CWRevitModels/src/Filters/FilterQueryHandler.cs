/*
 * Answers FilterQuery by passing its fields to IFilterRevitInteractor.Get and copying the result
 * into a list.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Filters
{
    public class FilterQueryHandler : IQueryHandler<FilterQuery, List<CW_ElementLight>>
    {
        private readonly IFilterRevitInteractor m_filterRevitInteractor;

        public FilterQueryHandler(
            IFilterRevitInteractor filterRevitInteractor)
        {
            m_filterRevitInteractor = filterRevitInteractor;
        }

        public List<CW_ElementLight> Handle(FilterQuery query)
        {
            var elements = m_filterRevitInteractor.Get(query.DocumentTitles, query.Filters, query.CategoryNames, query.FilterType);

            // A null from the interactor is returned as null; otherwise ToList runs the
            // enumeration inside Handle.
            return elements?.ToList();
        }
    }
}
