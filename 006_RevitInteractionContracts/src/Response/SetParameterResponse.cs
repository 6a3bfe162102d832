namespace RevitInteractionContracts.Response
{
    /// <summary>
    /// The answer to one SetParameterRequest: which parameter of which element, the value asked
    /// for, and whether it was set.
    /// </summary>
    public class SetParameterResponse
    {
        public string ElementId { get; set; }
        public string ParameterId { get; set; }
        public string Value { get; set; }
        public bool Success { get; set; }
    }
}
