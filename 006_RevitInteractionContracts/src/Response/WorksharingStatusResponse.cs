namespace RevitInteractionContracts.Response
{
    /// <summary>
    /// The worksharing state of one element: its checkout status and its owner.
    /// </summary>
    public class WorksharingStatusResponse
    {
        public string ElementId { get; set; }
        public string CheckoutStatus { get; set; }
        public string Owner { get; set; }
    }
}
