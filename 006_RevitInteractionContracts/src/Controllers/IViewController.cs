using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of ViewController.
    /// </summary>
    public interface IViewController
    {
        Task<IEnumerable<CW_ViewPlan>> GetAllViewPlans(string documentTitle);
        Task<CW_ViewPlan> GetViewPlan(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_ViewPlanLight>> GetAllViewPlansLight(string documentTitle);
        Task<CW_ViewPlanLight> GetViewPlanLight(string documentTitle, string uniqueId);
        Task<CW_ViewPlanLight> GetViewPlanLight(string documentTitle, int id);
        Task SetActiveView(string uniqueId);
        Task<CW_View> GetActiveView();
        Task<CW_ViewLight> GetActiveViewLight();
        Task ZoomToElement(string documentTitle, string elementUniqueId, int zoomDistance);
    }
}
