using System.Threading.Tasks;
using LightInject;

namespace RevitInteractionLibrary.Command
{
    /// <summary>
    /// Resolves the handler for the command's static type from the container and runs it.
    /// </summary>
    public class CommandExecutor : ICommandExecutor
    {
        private readonly IServiceFactory factory;

        public CommandExecutor(IServiceFactory factory)
        {
            this.factory = factory;
        }

        public void Execute<TCommand>(TCommand command)
        {
            // Throws if no ICommandHandler<TCommand> of the contracts (004's handlers) is registered.
            var handler = factory.GetInstance<RevitInteractionContracts.Command.ICommandHandler<TCommand>>();

            handler.Handle(command);
        }

        /// <summary>
        /// Runs the handler through the work queue: at once on Revit's API thread, else once Revit
        /// runs the queue.
        /// </summary>
        public Task ExecuteAsync<TCommand>(TCommand command)
        {
            return WorkQueue.Run(() => { Execute(command); return true; });
        }
    }
}
