using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.Response
{
    /// <summary>
    /// The answer to one MoveElementRequest: the moved element.
    /// </summary>
    public class MoveElementResponse
    {
        public CW_ElementLight Element { get; set; }
    }
}
