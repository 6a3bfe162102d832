/*
 * Gives callers async management operations by wrapping arguments in command objects and awaiting
 * the command executor. Neither method returns data. Completion of the task is the only signal,
 * and await rethrows any exception the executor's task carries.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Query;
using System.Threading.Tasks;

namespace CW_Revit.Models.Management
{
    public class ManagementService : IManagementService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        // @constructor
        public ManagementService(IQueryExecutor queryExecutor,
                                ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        public async Task ClearWorkQueue()
        {
            // An empty initializer is enough, because ClearWorkQueueCommand has no properties.
            await m_commandExecutor.ExecuteAsync<ClearWorkQueueCommand>(
                new ClearWorkQueueCommand
                {
                }
            );
        }

        /// <summary>
        /// Copies the three flags and the comment one to one into SyncCommand. The handler later
        /// passes them in the order save-before, save-after, compact, comment.
        /// </summary>
        public async Task SyncAsync(bool saveBeforeSync, bool saveAfterSync, bool compact, string comment)
        {
            await m_commandExecutor.ExecuteAsync<SyncCommand>(
                new SyncCommand
                {
                    SaveBeforeSync = saveBeforeSync,
                    SaveAfterSync = saveAfterSync,
                    Compact = compact,
                    Comment = comment
                }
            );
        }
    }
}
