namespace RevitInteractionContracts.Models
{
    public interface IConnector
    {
    }
}
