/*
 * Carries out ZoomToElementCommand by passing its document title, element unique id and zoom
 * distance straight to the view interactor's ZoomToElement. It adds no checks or defaults.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Views
{
    /// <summary>
    /// ZoomToElementCommand Handler
    /// </summary>
    public class ZoomToElementCommandHandler : ICommandHandler<ZoomToElementCommand>
    {
        private readonly IViewRevitInteractor m_viewRevitInteractor;

        public ZoomToElementCommandHandler(IViewRevitInteractor viewRevitInteractor)
        {
            m_viewRevitInteractor = viewRevitInteractor;
        }

        public void Handle(ZoomToElementCommand command)
        {
            m_viewRevitInteractor.ZoomToElement(command.DocumentTitle, command.ElementUniqueId, command.ZoomDistance);
        }
    }
}
