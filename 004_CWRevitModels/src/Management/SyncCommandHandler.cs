/*
 * Declares the sync command, with its save, compact and comment options, and a handler that passes
 * those options straight to the management interactor.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Management
{
    /// <summary>
    /// Plain data holder. Unset flags default to false and Comment defaults to null.
    /// </summary>
    public class SyncCommand
    {
        public bool SaveBeforeSync { get; set; }
        public bool SaveAfterSync { get; set; }
        public bool Compact { get; set; }
        public string Comment { get; set; }
    }

    public class SyncCommandHandler : ICommandHandler<SyncCommand>
    {
        private readonly IManagementRevitInteractor m_managementRevitInteractor;

        // @constructor
        public SyncCommandHandler(IManagementRevitInteractor managementRevitInteractor)
        {
            m_managementRevitInteractor = managementRevitInteractor;
        }

        public void Handle(SyncCommand command)
        {
            // Argument order must stay aligned with the interactor's Sync signature, because three
            // adjacent bools would compile even if swapped.
            m_managementRevitInteractor.Sync(command.SaveBeforeSync, command.SaveAfterSync, command.Compact, command.Comment);
        }
    }
}
