namespace RevitInteractionLibrary.Command
{
    /// <summary>
    /// Dispatches a command to its registered handler.
    /// </summary>
    public interface ICommandExecutor
    {
        void Execute<TCommand>(TCommand command);
    }
}
