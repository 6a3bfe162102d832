/*
 * Forwards assembly-type reads to IAssemblyTypeService, which takes one optional id string for
 * every query. A null id fetches the whole list; a unique id or a numeric id turned into a string
 * narrows it, and the first match is returned.
 */
using CW_Revit.Models.AssemblyTypes;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using System.Linq;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class AssemblyTypeController : IAssemblyTypeController
    {
        private readonly IAssemblyTypeService m_assemblyTypeService;

        public AssemblyTypeController(IAssemblyTypeService assemblyTypeService)
        {
            m_assemblyTypeService = assemblyTypeService;
        }

        public async Task<System.Collections.Generic.IEnumerable<CW_AssemblyTypeLight>> GetLight(string documentTitle)
            => await m_assemblyTypeService.GetLightAsync(documentTitle, null);

        /// <summary>
        /// Returns null when no type matches the given unique id.
        /// </summary>
        public async Task<CW_AssemblyTypeLight> GetLight(string documentTitle, string typeUniqueId)
            => (await m_assemblyTypeService.GetLightAsync(documentTitle, typeUniqueId)).FirstOrDefault();

        /// <summary>
        /// The numeric id goes through ToString, so 12 is looked up as "12".
        /// </summary>
        public async Task<CW_AssemblyTypeLight> GetLight(string documentTitle, int typeId)
            => (await m_assemblyTypeService.GetLightAsync(documentTitle, typeId.ToString())).FirstOrDefault();
    }
}
