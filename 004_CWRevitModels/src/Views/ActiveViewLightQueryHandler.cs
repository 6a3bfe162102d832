/*
 * Contains the handlers for the two active view queries. Each ignores its empty query object and
 * returns what the view interactor reports for the active view: the light model from
 * GetActiveViewLight, or the full model from GetActiveView.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Views
{
    /// <summary>
    /// ActiveViewLightQuery Handler
    /// </summary>
    public class ActiveViewLightQueryHandler : IQueryHandler<ActiveViewLightQuery, CW_ViewLight>
    {
        private readonly IViewRevitInteractor m_viewRevitInteractor;

        public ActiveViewLightQueryHandler(IViewRevitInteractor viewRevitInteractor)
        {
            m_viewRevitInteractor = viewRevitInteractor;
        }

        public CW_ViewLight Handle(ActiveViewLightQuery query)
        {
            var view = m_viewRevitInteractor.GetActiveViewLight();
            return view;
        }
    }

    public class ActiveViewQueryHandler : IQueryHandler<ActiveViewQuery, RevitInteractionContracts.Models.CW_View>
    {
        private readonly IViewRevitInteractor m_viewRevitInteractor;

        public ActiveViewQueryHandler(IViewRevitInteractor viewRevitInteractor)
        {
            m_viewRevitInteractor = viewRevitInteractor;
        }

        public RevitInteractionContracts.Models.CW_View Handle(ActiveViewQuery query)
        {
            // No document title is passed, so the interactor alone decides which document's active
            // view is returned. The value, null included, is returned unchanged.
            var view = m_viewRevitInteractor.GetActiveView();
            return view;
        }
    }
}
