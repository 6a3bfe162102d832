using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests the full model of one element by its ElementId.
    /// </summary>
    public class ElementIdQuery : IQuery<CW_Element>
    {
        public string DocumentTitle { get; set; }
        public int Id { get; set; }
    }
}
