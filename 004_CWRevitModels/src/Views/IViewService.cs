/*
 * Contract for views: reading plan views of a named document, setting and reading the active view,
 * and zooming to an element.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;

namespace CW_Revit.Models.Views
{
    public interface IViewService
    {
        Task<IEnumerable<CW_ViewPlan>> GetViewPlanAsync(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_ViewPlanLight>> GetViewPlanLightAsync(string documentTitle, string uniqueId);

        /// <summary>
        /// Takes only a unique id with no document title, as do the two active-view reads below.
        /// </summary>
        Task SetActiveViewAsync(string uniqueId);
        Task<CW_View> GetActiveViewAsync();
        Task ZoomToElementAsync(string documentTitle, string elementUniqueId, int zoomDistance);
        Task<CW_ViewLight> GetActiveViewLightAsync();
    }
}
