/*
 * Reads groups in light or minimal form and creates groups, forwarding each call to one injected
 * group service and awaiting it. Integer group-type ids are turned into strings with ToString, so
 * they take the same service path as string ids. Single-item reads reduce the service's sequence
 * with FirstOrDefault. Creation goes through the batch PostAsync, even for one request.
 */
using CW_Revit.Models.Groups;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class GroupController : IGroupController
    {
        private readonly IGroupService m_groupService;

        public GroupController(IGroupService groupService)
        {
            m_groupService = groupService;
        }

        public async Task<CW_GroupLight> GetLight(string documentTitle, string id)
        {
            // Returns default when the service finds no group with this id, and drops any results
            // after the first.
            return (await m_groupService.GetLightAsync(documentTitle, id)).FirstOrDefault();
        }
        public async Task<IEnumerable<CW_GroupLight>> GetLight(string documentTitle)
        {
            return await m_groupService.GetLightAsync(documentTitle, string.Empty);
        }
        
        public async Task<IEnumerable<CW_GroupLight>> GetByGroupTypeLight(string documentTitle,
            string groupTypeId)
        {
            return await m_groupService.GetByGroupTypeLightAsync(documentTitle, groupTypeId);
        }

        public async Task<IEnumerable<CW_GroupLight>> GetByGroupTypeLight(string documentTitle, int groupTypeId)
        {
            // An int id such as 42 reaches the service as the string "42", identical to calling
            // the string overload with that text.
            return await m_groupService.GetByGroupTypeLightAsync(documentTitle, groupTypeId.ToString());
        }

        public async Task<IEnumerable<CW_GroupMinimal>> GetByGroupTypeMinimal(string documentTitle,
            string groupTypeId)
        {
            return await m_groupService.GetByGroupTypeMinimalAsync(documentTitle, groupTypeId);
        }

        public async Task<IEnumerable<CW_GroupMinimal>> GetByGroupTypeMinimal(string documentTitle,
            int groupTypeId)
        {
            return await m_groupService.GetByGroupTypeMinimalAsync(documentTitle, groupTypeId.ToString());
        }

        /// <summary>
        /// Creates new groups.
        /// </summary>
        public async Task<IEnumerable<CreateGroupResponse>> Post(IEnumerable<CreateGroupRequest> requests)
        {
            return await m_groupService.PostAsync(requests);
        }

        /// <summary>
        /// Creates one group.
        /// </summary>
        public async Task<CreateGroupResponse> Post(CreateGroupRequest request)
        {
            // Wraps the request in a one-item list so the batch path is reused; an empty response
            // sequence yields default rather than an exception.
            return (await m_groupService.PostAsync(new List<CreateGroupRequest> { request })).FirstOrDefault();
        }
    }
}
