/*
 * Lists or looks up link-instance records through one injected service, and the overloads differ
 * only in which arguments are left as string.Empty. The parameterless Get passes string.Empty for
 * both the document title and the id. The title-only Get passes an empty id. The id overloads keep
 * only the first returned record.
 */
using CW_Revit.Models.RevitLinkInstances;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class RevitLinkInstanceController : IRevitLinkInstanceController
    {
        private readonly IRevitLinkInstanceService m_revitLinkInstanceService;

        public RevitLinkInstanceController(IRevitLinkInstanceService revitLinkInstanceService)
        {
            m_revitLinkInstanceService = revitLinkInstanceService;
        }

        public async Task<IEnumerable<CW_RevitLinkInstance>> Get()
        {
            return await m_revitLinkInstanceService.GetAsync(string.Empty, string.Empty);
        }

        public async Task<IEnumerable<CW_RevitLinkInstance>> Get(string documentTitle)
        {
            return await m_revitLinkInstanceService.GetAsync(documentTitle, string.Empty);
        }

        public async Task<CW_RevitLinkInstance> Get(string documentTitle, string uniqueId)
        {
            return (await m_revitLinkInstanceService.GetAsync(documentTitle, uniqueId)).FirstOrDefault();
        }

        public async Task<CW_RevitLinkInstance> Get(string documentTitle, int id)
        {
            // The int id goes through ToString, so 7 is looked up as "7" on the same path as the
            // string overload; no match yields default.
            return (await m_revitLinkInstanceService.GetAsync(documentTitle, id.ToString())).FirstOrDefault();
        }
    }
}
