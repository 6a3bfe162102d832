/*
 * Reads group types in light form through one injected service. The id overload keeps only the
 * first returned item, and the document-wide overload passes string.Empty as the id and returns
 * the service's sequence unchanged.
 */
using CW_Revit.Models.GroupTypes;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class GroupTypeController : IGroupTypeController
    {
        private readonly IGroupTypeService m_groupTypeService;

        public GroupTypeController(IGroupTypeService groupTypeService)
        {
            m_groupTypeService = groupTypeService;
        }

        public async Task<CW_GroupTypeLight> GetLight(string documentTitle, string id)
        {
            // FirstOrDefault gives default, null for a reference type, when nothing matches the
            // id.
            return (await m_groupTypeService.GetLightAsync(documentTitle, id)).FirstOrDefault();
        }
        
        public async Task<IEnumerable<CW_GroupTypeLight>> GetLight(string documentTitle)
        {
            return await m_groupTypeService.GetLightAsync(documentTitle, string.Empty);
        }
    }
}
