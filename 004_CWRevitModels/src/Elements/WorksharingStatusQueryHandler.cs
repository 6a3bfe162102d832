using RevitInteractionContracts.Query;
using RevitInteractionContracts.Response;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Fetches the worksharing status of the given elements.
    /// </summary>
    public class WorksharingStatusQueryHandler : IQueryHandler<WorksharingStatusQuery, List<WorksharingStatusResponse>>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public WorksharingStatusQueryHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public List<WorksharingStatusResponse> Handle(WorksharingStatusQuery query)
        {
            var statuses = m_elementRevitInteractor.GetWorksharingStatus(query.DocumentTitle, query.ElementIds);
            return statuses?.ToList();
        }
    }
}
