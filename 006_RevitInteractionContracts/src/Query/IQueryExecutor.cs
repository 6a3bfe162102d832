using System.Threading.Tasks;

namespace RevitInteractionContracts.Query
{
    /// <summary>
    /// Runs a query through the handler registered for its runtime type and TResult.
    /// </summary>
    public interface IQueryExecutor
    {
        Task<TResult> HandleAsync<TResult>(IQuery<TResult> query);
    }
}
