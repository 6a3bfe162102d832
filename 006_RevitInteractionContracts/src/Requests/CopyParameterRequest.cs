namespace RevitInteractionContracts.Requests
{
    public class CopyParameterRequest
    {
        public string FromElementDocumentTitle { get; set; }
        public string FromElementUniqueId { get; set; }
        public string FromParameterName { get; set; }
        public string ToElementUniqueId { get; set; }
        public string ToParameterName { get; set; }
    }
}
