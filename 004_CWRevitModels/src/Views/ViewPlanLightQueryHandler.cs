/*
 * Answers the view plan queries in light and full form. Both handlers pass the query's document
 * title and unique id to the view interactor. They copy the resulting sequence into a new list, or
 * return null when the interactor gives null.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Views
{
    /// <summary>
    /// ViewPlanLightQuery Handler
    /// </summary>
    public class ViewPlanLightQueryHandler : IQueryHandler<ViewPlanLightQuery, List<CW_ViewPlanLight>>
    {
        private readonly IViewRevitInteractor m_viewRevitInteractor;

        public ViewPlanLightQueryHandler(IViewRevitInteractor viewRevitInteractor)
        {
            m_viewRevitInteractor = viewRevitInteractor;
        }

        public List<CW_ViewPlanLight> Handle(ViewPlanLightQuery query)
        {
            var views = m_viewRevitInteractor.GetViewPlanLight(query.DocumentTitle, query.UniqueId);

            return views?.ToList();
        }
    }

    /// <summary>
    /// Same flow as the light handler above; it differs only in calling GetViewPlan and in the full
    /// CW_ViewPlan result type that ViewPlanQuery declares.
    /// </summary>
    public class ViewPlanQueryHandler : IQueryHandler<ViewPlanQuery, List<RevitInteractionContracts.Models.CW_ViewPlan>>
    {
        private readonly IViewRevitInteractor m_viewRevitInteractor;

        public ViewPlanQueryHandler(IViewRevitInteractor viewRevitInteractor)
        {
            m_viewRevitInteractor = viewRevitInteractor;
        }

        public List<RevitInteractionContracts.Models.CW_ViewPlan> Handle(ViewPlanQuery query)
        {
            var views = m_viewRevitInteractor.GetViewPlan(query.DocumentTitle, query.UniqueId);

            return views?.ToList();
        }
    }
}
