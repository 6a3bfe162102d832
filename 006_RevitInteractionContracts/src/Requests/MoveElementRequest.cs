using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.Requests
{
    public class MoveElementRequest
    {
        public string UniqueId { get; set; }
        public CW_LocationPoint Location { get; set; }
    }
}
