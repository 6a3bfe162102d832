/*
 * Carries out ActiveViewCommand by handing its unique id, unchecked, to the view interactor's
 * SetActiveView. Nothing is returned and no document title is passed along.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Views
{
    /// <summary>
    /// ActiveViewCommand Handler
    /// </summary>
    public class ActiveViewCommandHandler : ICommandHandler<ActiveViewCommand>
    {
        private readonly IViewRevitInteractor m_viewRevitInteractor;

        public ActiveViewCommandHandler(IViewRevitInteractor viewRevitInteractor)
        {
            m_viewRevitInteractor = viewRevitInteractor;
        }

        public void Handle(ActiveViewCommand command)
        {
            m_viewRevitInteractor.SetActiveView(command.UniqueId);
        }
    }
}
