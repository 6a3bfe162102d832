/*
 * Runs document-wide management actions: synchronizing the workshared document with its central
 * model, and dropping queued requests.
 */
using Autodesk.Revit.DB;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class ManagementRevitInteractor : RevitInteractorBase, IManagementRevitInteractor
    {
        /// <summary>
        /// The caller's flags map one-to-one onto SynchronizeWithCentralOptions,
        /// TransactWithCentralOptions keeps its defaults, and no document title is taken from the
        /// caller.
        /// </summary>
        public void Sync(bool saveBeforeSync, bool saveAfterSync, bool compact, string comment)
        {
            var document = GetDocument("");
            var transaction = new TransactWithCentralOptions();
            var options = new SynchronizeWithCentralOptions
            {
                Comment = comment,
                Compact = compact,
                SaveLocalAfter = saveAfterSync,
                SaveLocalBefore = saveBeforeSync
            };
            document.SynchronizeWithCentral(transaction, options);
        }


        /// <summary>
        /// Drops the requests waiting in the executors' work queue; their tasks end cancelled.
        /// </summary>
        public void ClearWorkQueue()
        {
            WorkQueue.Clear();
        }
    }
}
