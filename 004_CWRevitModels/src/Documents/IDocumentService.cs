/*
 * Declares async access to documents, either all of them or one chosen by title.
 */
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.Documents
{
    public interface IDocumentService
    {
        Task<IEnumerable<CW_Document>> GetAsync();
        Task<CW_Document> GetAsync(string documentTitle);
    }
}
