using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace CW_Revit.Models.Documents
{
    /// <summary>
    /// Reads documents through the document query: all of them, or the first one found for a
    /// title.
    /// </summary>
    public class DocumentService : IDocumentService
    {
        private readonly IQueryExecutor m_queryExecutor;

        public DocumentService(IQueryExecutor queryExecutor)
        {
            m_queryExecutor = queryExecutor;
        }

        public async Task<IEnumerable<CW_Document>> GetAsync()
        {
            var result = await m_queryExecutor.HandleAsync(new DocumentQuery { DocumentTitle = string.Empty });
            return result;
        }

        public async Task<CW_Document> GetAsync(string documentTitle)
        {
            var result = await m_queryExecutor.HandleAsync(new DocumentQuery { DocumentTitle = documentTitle });
            return result?.FirstOrDefault();
        }
    }
}
