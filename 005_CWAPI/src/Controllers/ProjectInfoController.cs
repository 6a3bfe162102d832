/*
 * Returns the project information record for one document by awaiting a single injected service,
 * set once in the constructor; the document title is passed on unchecked and the result is
 * returned as is.
 */
using CW_Revit.Models.ProjectInfo;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Models;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class ProjectInfoController : IProjectInfoController
    {
        private readonly IProjectInfoService m_projectInfoService;

        public ProjectInfoController(IProjectInfoService  projectInfoService)
        {
            m_projectInfoService = projectInfoService;
        }

        public async Task<CW_ProjectInfo> Get(string documentTitle)
        {
            return await m_projectInfoService.GetAsync(documentTitle);
        }
    }
}
