using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of GroupTypeController.
    /// </summary>
    public interface IGroupTypeController
    {
        Task<CW_GroupTypeLight> GetLight(string documentTitle, string id);
        Task<IEnumerable<CW_GroupTypeLight>> GetLight(string documentTitle);
    }
}
