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
            // Throws if no ICommandHandler<TCommand> is registered.
            var handler = factory.GetInstance<ICommandHandler<TCommand>>();

            handler.Handle(command);
        }
    }
}
