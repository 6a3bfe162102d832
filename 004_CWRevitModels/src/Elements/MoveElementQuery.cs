using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Moves elements; answers with one MoveElementResponse per request.
    /// </summary>
    public class MoveElementQuery : IQuery<List<MoveElementResponse>>
    {
        public IEnumerable<MoveElementRequest> Requests { get; set; }
    }
}
