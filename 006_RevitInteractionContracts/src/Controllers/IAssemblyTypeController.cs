using RevitInteractionContracts.LightModels;
using System.Linq;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of AssemblyTypeController.
    /// </summary>
    public interface IAssemblyTypeController
    {
        Task<System.Collections.Generic.IEnumerable<CW_AssemblyTypeLight>> GetLight(string documentTitle);
        Task<CW_AssemblyTypeLight> GetLight(string documentTitle, string typeUniqueId);
        Task<CW_AssemblyTypeLight> GetLight(string documentTitle, int typeId);
    }
}
