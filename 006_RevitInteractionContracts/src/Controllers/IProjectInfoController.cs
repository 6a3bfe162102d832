using RevitInteractionContracts.Models;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of ProjectInfoController.
    /// </summary>
    public interface IProjectInfoController
    {
        Task<CW_ProjectInfo> Get(string documentTitle);
    }
}
