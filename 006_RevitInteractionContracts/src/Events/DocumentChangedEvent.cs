namespace RevitInteractionContracts.Events
{
    /// <summary>
    /// The document-changed event handed out with the controller facade; one per container.
    /// </summary>
    public class DocumentChangedEvent
    {
    }
}
