/*
 * Answers a RevitLinkInstanceQuery by passing its document title and id to the Revit link instance
 * interactor and returning the instances as a list.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.RevitLinkInstances
{

    /// <summary>
    /// RevitLinkInstanceQuery Handler
    /// </summary>
    public class RevitLinkInstanceQueryHandler : IQueryHandler<RevitLinkInstanceQuery, List<CW_RevitLinkInstance>>
    {
        private readonly IRevitLinkInstanceRevitInteractor m_revitLinkInstanceRevitInteractor;

        public RevitLinkInstanceQueryHandler(IRevitLinkInstanceRevitInteractor revitLinkInstanceRevitInteractor)
        {
            m_revitLinkInstanceRevitInteractor = revitLinkInstanceRevitInteractor;
        }

        public List<CW_RevitLinkInstance> Handle(RevitLinkInstanceQuery query)
        {
            var instances = m_revitLinkInstanceRevitInteractor.Get(query.DocumentTitle, query.Id);

            // ToList copies the interactor's sequence into a new list. If the interactor returns
            // null, the null-conditional returns null instead of throwing.
            return instances?.ToList();
        }
    }
}
