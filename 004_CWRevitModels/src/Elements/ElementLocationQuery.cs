using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests the location of an element.
    /// </summary>
    public class ElementLocationQuery : IQuery<CW_Location>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }
}
