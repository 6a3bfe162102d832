/*
 * Contract for plan views read in full or light form by unique id, for reading or switching the
 * active view, and for zooming to an element.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IViewRevitInteractor
    {
        IEnumerable<CW_ViewPlan> GetViewPlan(string documentTitle, string uniqueId);
        IEnumerable<CW_ViewPlanLight> GetViewPlanLight(string documentTitle, string uniqueId);
        /// <summary>
        /// This and the active-view getters take no document title.
        /// </summary>
        void SetActiveView(string uniqueId);
        CW_View GetActiveView();
        void ZoomToElement(string documentTitle, string elementUniqueId, int zoomDistance);
        CW_ViewLight GetActiveViewLight();
    }
}
