using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of GroupController.
    /// </summary>
    public interface IGroupController
    {
        Task<CW_GroupLight> GetLight(string documentTitle, string id);
        Task<IEnumerable<CW_GroupLight>> GetLight(string documentTitle);
        Task<IEnumerable<CW_GroupLight>> GetByGroupTypeLight(string documentTitle, string groupTypeId);
        Task<IEnumerable<CW_GroupLight>> GetByGroupTypeLight(string documentTitle, int groupTypeId);
        Task<IEnumerable<CW_GroupMinimal>> GetByGroupTypeMinimal(string documentTitle, string groupTypeId);
        Task<IEnumerable<CW_GroupMinimal>> GetByGroupTypeMinimal(string documentTitle, int groupTypeId);
        Task<IEnumerable<CreateGroupResponse>> Post(IEnumerable<CreateGroupRequest> requests);
        Task<CreateGroupResponse> Post(CreateGroupRequest request);
    }
}
