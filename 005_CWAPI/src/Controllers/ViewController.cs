/*
 * Forwards view queries and view actions to an injected IViewService. List methods send an empty
 * string as the unique id, while single-view methods send an id and keep the first result, or null
 * when nothing matches. The active-view methods and SetActiveView take no document title.
 */
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using CW_Revit.Models.Views;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;

namespace CW_API.Controllers
{
    public class ViewController : IViewController
    {
        #region Fields
        /// <summary>
        /// Set once in the constructor; every method awaits one call on it.
        /// </summary>
        private readonly IViewService m_viewService;
        #endregion

        #region Constructor
        public ViewController(IViewService viewService)
        {
            m_viewService = viewService;
        }
        #endregion
        public async Task<IEnumerable<CW_ViewPlan>> GetAllViewPlans(string documentTitle)
        {
            var result = await m_viewService.GetViewPlanAsync(documentTitle, string.Empty);
            return result;
        }

        public async Task<CW_ViewPlan> GetViewPlan(string documentTitle, string uniqueId)
        {
            var result = await m_viewService.GetViewPlanAsync(documentTitle, uniqueId);
            // FirstOrDefault gives null when no view plan matches the id.
            return result.FirstOrDefault();
        }

        public async Task<IEnumerable<CW_ViewPlanLight>> GetAllViewPlansLight(string documentTitle)
        {
            var result = await m_viewService.GetViewPlanLightAsync(documentTitle, string.Empty);
            return result;
        }

        public async Task<CW_ViewPlanLight> GetViewPlanLight(string documentTitle, string uniqueId)
        {
            var result = await m_viewService.GetViewPlanLightAsync(documentTitle, uniqueId);
            return result.FirstOrDefault();
        }

        public async Task<CW_ViewPlanLight> GetViewPlanLight(string documentTitle, int id)
        {
            // The integer id is sent as text in the argument other overloads fill with a unique
            // id, so 312 goes out as "312".
            var result = await m_viewService.GetViewPlanLightAsync(documentTitle, id.ToString());
            return result.FirstOrDefault();
        }

        public async Task SetActiveView(string uniqueId)
        {
            await m_viewService.SetActiveViewAsync(uniqueId);
        }

        public async Task<CW_View> GetActiveView()
        {
            var result = await m_viewService.GetActiveViewAsync();
            return result;
        }

        public async Task<CW_ViewLight> GetActiveViewLight()
        {
            var result = await m_viewService.GetActiveViewLightAsync();
            return result;
        }

        public async Task ZoomToElement(string documentTitle, string elementUniqueId, int zoomDistance)
        {
            // zoomDistance is passed on unchanged; no range check is made here.
            await m_viewService.ZoomToElementAsync(documentTitle, elementUniqueId, zoomDistance);
        }
    }
}
