namespace RevitInteractionContracts.Command
{
    /// <summary>
    /// Carries out one kind of command; returns nothing.
    /// </summary>
    public interface ICommandHandler<in TCommand>
    {
        void Handle(TCommand command);
    }
}
