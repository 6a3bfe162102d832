using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of FamilyInstanceSpatialElementController.
    /// </summary>
    public interface IFamilyInstanceSpatialElementController
    {
        Task<IEnumerable<CW_FamilyInstanceLight>> Get(string documentTitle, string spatialUniqueId);
        Task<IEnumerable<CW_FamilyInstanceLight>> Get(string documentTitle, string spatialUniqueId, IEnumerable<int> familySymbolIds);
    }
}
