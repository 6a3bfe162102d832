/*
 * Exposes the document list, or one document looked up by title, by awaiting IDocumentService and
 * returning its result unchanged.
 */
using CW_Revit.Models.Documents;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class DocumentController : IDocumentController
    {
        private readonly IDocumentService m_documentService;

        public DocumentController(IDocumentService documentService)
        {
            m_documentService = documentService;
        }

        public async Task<IEnumerable<CW_Document>> Get()
             => await m_documentService.GetAsync();

        /// <summary>
        /// The title is the only key; whatever the service returns for an unknown title is passed
        /// back as is.
        /// </summary>
        public async Task<CW_Document> Get(string documentTitle)
             => await m_documentService.GetAsync(documentTitle);
    }
}
