using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Documents
{
    /// <summary>
    /// Requests the documents matching a title; an empty title asks for all of them.
    /// </summary>
    public class DocumentQuery : IQuery<List<CW_Document>>
    {
        public string DocumentTitle { get; set; }
    }
}
