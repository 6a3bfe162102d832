namespace RevitInteractionLibrary.Query
{
    /// <summary>
    /// Runs a query and returns its typed result.
    /// </summary>
    public interface IQueryExecutor
    {
        TResult Handle<TResult>(IQuery<TResult> query);
    }
}
