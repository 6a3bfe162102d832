using RevitInteractionContracts.Query;

namespace RevitInteractionLibrary.Query
{
    /// <summary>
    /// Runs a query and returns its typed result; also serves the contracts' async executor.
    /// </summary>
    public interface IQueryExecutor : RevitInteractionContracts.Query.IQueryExecutor
    {
        TResult Handle<TResult>(IQuery<TResult> query);
    }
}
