namespace RevitInteractionLibrary.Command
{
    /// <summary>
    /// Dispatches a command to its registered handler; also serves the contracts' async executor.
    /// </summary>
    public interface ICommandExecutor : RevitInteractionContracts.Command.ICommandExecutor
    {
        void Execute<TCommand>(TCommand command);
    }
}
