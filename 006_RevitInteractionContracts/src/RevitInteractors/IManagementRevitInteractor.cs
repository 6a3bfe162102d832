/*
 * Contract for syncing with save and compact options and a comment, and for clearing a work queue.
 */
namespace RevitInteractionContracts.RevitInteractors
{
    public interface IManagementRevitInteractor
    {
        void Sync(bool saveBeforeSync, bool saveAfterSync, bool compact, string comment);
        void ClearWorkQueue();
    }
}
