using System.Threading.Tasks;

namespace RevitInteractionContracts.Command
{
    /// <summary>
    /// Dispatches a command to the handler registered for its static type.
    /// </summary>
    public interface ICommandExecutor
    {
        Task ExecuteAsync<TCommand>(TCommand command);
    }
}
