using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests the type element of an instance.
    /// </summary>
    public class ElementTypeQuery : IQuery<CW_ElementLight>
    {
        public string DocumentTitle { get; set; }
        public string InstanceId { get; set; }
    }
}
