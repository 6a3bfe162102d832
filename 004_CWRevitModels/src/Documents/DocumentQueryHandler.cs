using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Documents
{
    /// <summary>
    /// Fetches documents by title from the document interactor.
    /// </summary>
    public class DocumentQueryHandler : IQueryHandler<DocumentQuery, List<CW_Document>>
    {
        private readonly IDocumentRevitInteractor m_documentRevitInteractor;

        public DocumentQueryHandler(IDocumentRevitInteractor documentRevitInteractor)
        {
            m_documentRevitInteractor = documentRevitInteractor;
        }

        public List<CW_Document> Handle(DocumentQuery query)
        {
            var documents = m_documentRevitInteractor.Get(query.DocumentTitle);
            return documents?.ToList();
        }
    }
}
