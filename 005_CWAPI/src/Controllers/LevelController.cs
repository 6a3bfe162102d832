/*
 * Reads levels in full and light form, finds the level an element sits on, and finds a matching
 * level, all through one injected level service. Every query has a string overload and an int
 * overload. The int overload converts the id with ToString and calls the same service method, so
 * both forms share one path. Single-level Get and GetLight take the first item of the service's
 * sequence, while the document-wide forms pass string.Empty as the id.
 */
using CW_Revit.Models.Levels;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class LevelController : ILevelController
    {
        private readonly ILevelService m_levelService;

        public LevelController(ILevelService levelService)
        {
            m_levelService = levelService;
        }

        public async Task<CW_Level> Get(string documentTitle, string uniqueId)
        {
            // Returns default when no level matches and ignores any results beyond the first.
            return (await m_levelService.GetAsync(documentTitle, uniqueId)).FirstOrDefault();
        }
        public async Task<CW_Level> Get(string documentTitle, int id)
        {
            // An id of 311 is sent as "311", so this behaves exactly like Get(documentTitle,
            // "311").
            return (await m_levelService.GetAsync(documentTitle, id.ToString())).FirstOrDefault();
        }
        public async Task<IEnumerable<CW_Level>> Get(string documentTitle)
        {
            return await m_levelService.GetAsync(documentTitle, string.Empty);
        }

        public async Task<CW_LevelLight> GetLight(string documentTitle, string uniqueId)
        {
            return (await m_levelService.GetLightAsync(documentTitle, uniqueId)).FirstOrDefault();
        }

        public async Task<CW_LevelLight> GetLight(string documentTitle, int id)
        {
            return (await m_levelService.GetLightAsync(documentTitle, id.ToString())).FirstOrDefault();
        }

        public async Task<int> GetElementLevelId(string documentTitle, string uniqueId)
        {
            // Unlike the Get methods, the service returns a single int here, so there is no
            // FirstOrDefault step; whatever value marks a missing level comes straight from the
            // service.
            return await m_levelService.GetElementLevelIdAsync(documentTitle, uniqueId);
        }

        public async Task<int> GetElementLevelId(string documentTitle, int id)
        {
            return await m_levelService.GetElementLevelIdAsync(documentTitle, id.ToString());
        }

        public async Task<CW_LevelLight> GetElementLevelInCurrentDocumentLight(string documentTitle,
            string uniqueId)
        {
            return await m_levelService.GetElementLevelInCurrentDocumentLightAsync(documentTitle, uniqueId);
        }

        public async Task<CW_LevelLight> GetElementLevelInCurrentDocumentLight(string documentTitle, int id)
        {
            return await m_levelService.GetElementLevelInCurrentDocumentLightAsync(documentTitle, id.ToString());
        }

        public async Task<IEnumerable<CW_LevelLight>> GetLight(string documentTitle)
        {
            return await m_levelService.GetLightAsync(documentTitle, string.Empty);
        }

        public async Task<CW_LevelLight> GetMatching(string documentTitle, string uniqueId)
        {
            return await m_levelService.GetMatchingAsync(documentTitle, uniqueId);
        }

        public async Task<CW_LevelLight> GetMatching(string documentTitle, int id)
        {
            return await m_levelService.GetMatchingAsync(documentTitle, id.ToString());
        }
    }
}
