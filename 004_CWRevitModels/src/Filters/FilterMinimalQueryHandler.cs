/*
 * Answers FilterMinimalQuery by forwarding its four fields, in order, to
 * IFilterRevitInteractor.GetMinimal and copying the returned sequence into a list.
 */
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Filters
{
    public class FilterMinimalQueryHandler : IQueryHandler<FilterMinimalQuery, List<CW_ElementMinimal>>
    {
        private readonly IFilterRevitInteractor m_filterRevitInteractor;

        public FilterMinimalQueryHandler(
            IFilterRevitInteractor filterRevitInteractor)
        {
            m_filterRevitInteractor = filterRevitInteractor;
        }

        public List<CW_ElementMinimal> Handle(FilterMinimalQuery query)
        {
            var elements = m_filterRevitInteractor.GetMinimal(query.DocumentTitles, query.Filters, query.CategoryNames, query.FilterType);

            // ToList forces any deferred enumeration to run inside Handle; a null from the
            // interactor stays null rather than becoming an empty list.
            return elements?.ToList();
        }
    }
}
