namespace RevitInteractionContracts.Requests
{
    public class DeleteElementRequest
    {
        public string ElementId { get; set; }
    }
}
