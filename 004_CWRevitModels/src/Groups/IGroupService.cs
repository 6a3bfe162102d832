/*
 * Contract for reading groups of a named document by id or by group type, and for creating groups
 * from a batch of requests.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using RevitInteractionContracts.MinimalModels;

namespace CW_Revit.Models.Groups
{
    public interface IGroupService
    {
        Task<IEnumerable<CW_GroupLight>> GetLightAsync(string documentTitle, string id);
        Task<IEnumerable<CW_GroupLight>> GetByGroupTypeLightAsync(string documentTitle, string id);
        Task<IEnumerable<CreateGroupResponse>> PostAsync(IEnumerable<CreateGroupRequest> requests);

        /// <summary>
        /// Returns minimal models where GetByGroupTypeLightAsync returns light ones; both take a
        /// document title and an id string.
        /// </summary>
        Task<IEnumerable<CW_GroupMinimal>> GetByGroupTypeMinimalAsync(string documentTitle, string groupId);
    }
}
