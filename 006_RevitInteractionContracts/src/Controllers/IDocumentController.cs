using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of DocumentController.
    /// </summary>
    public interface IDocumentController
    {
        Task<IEnumerable<CW_Document>> Get();
        Task<CW_Document> Get(string documentTitle);
    }
}
