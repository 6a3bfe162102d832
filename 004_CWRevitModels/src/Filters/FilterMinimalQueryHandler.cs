using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Filters
{
    /// <summary>
    /// Minimal counterpart of FilterQueryHandler. The argument order is titles, filters,
    /// categories, type.
    /// </summary>
    public class FilterMinimalQueryHandler : IQueryHandler<FilterMinimalQuery, List<CW_ElementMinimal>>
    {
        private readonly IFilterRevitInteractor m_parameterRevitInteractor;

        public FilterMinimalQueryHandler(
            IFilterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public List<CW_ElementMinimal> Handle(FilterMinimalQuery query)
        {
            // Filters come before categories here, unlike the intersection calls, so keep this
            // order when editing.
            var filters = m_parameterRevitInteractor.GetMinimal(query.DocumentTitles, query.Filters, query.CategoryNames, query.FilterType);

            return filters?.ToList();
        }
    }
}
