using RevitInteractionContracts.Query;
using RevitInteractionContracts.Response;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests the worksharing status of the given elements.
    /// </summary>
    public class WorksharingStatusQuery : IQuery<List<WorksharingStatusResponse>>
    {
        public string DocumentTitle { get; set; }
        public IEnumerable<string> ElementIds { get; set; }
    }
}
