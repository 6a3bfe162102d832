/*
 * Defines a data-free command that clears the work queue and a handler that forwards it to the
 * injected management interactor.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Management
{
    /// <summary>
    /// Has no members. The handler ignores the instance and only triggers the clear.
    /// </summary>
    public class ClearWorkQueueCommand
    {
    }

    public class ClearWorkQueueCommandHandler : ICommandHandler<ClearWorkQueueCommand>
    {
        private readonly IManagementRevitInteractor m_managementRevitInteractor;

        // @constructor
        public ClearWorkQueueCommandHandler(IManagementRevitInteractor managementRevitInteractor)
        {
            m_managementRevitInteractor = managementRevitInteractor;
        }

        public void Handle(ClearWorkQueueCommand command)
        {
            // Calls the interactor without arguments, so the scope of what gets cleared is decided
            // by the interactor.
            m_managementRevitInteractor.ClearWorkQueue();
        }
    }
}
