using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of RevitLinkInstanceController.
    /// </summary>
    public interface IRevitLinkInstanceController
    {
        Task<IEnumerable<CW_RevitLinkInstance>> Get();
        Task<IEnumerable<CW_RevitLinkInstance>> Get(string documentTitle);
        Task<CW_RevitLinkInstance> Get(string documentTitle, string uniqueId);
        Task<CW_RevitLinkInstance> Get(string documentTitle, int id);
    }
}
