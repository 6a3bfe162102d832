using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests full element models; an empty unique id asks for every element.
    /// </summary>
    public class ElementQuery : IQuery<List<CW_Element>>
    {
        public string DocumentTitle { get; set; }
        public string UniqueId { get; set; }
    }
}
