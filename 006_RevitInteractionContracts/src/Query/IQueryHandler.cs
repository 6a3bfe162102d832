namespace RevitInteractionContracts.Query
{
    /// <summary>
    /// Handles one query type and produces its result.
    /// </summary>
    public interface IQueryHandler<in TQuery, TResult>
    {
        TResult Handle(TQuery query);
    }
}
