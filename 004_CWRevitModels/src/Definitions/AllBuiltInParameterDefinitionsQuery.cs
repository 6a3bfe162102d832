using RevitInteractionContracts.Query;
using RevitInteractionContracts.Models;
using System.Collections.Generic;

namespace CW_Revit.Models.Definitions
{
    /// <summary>
    /// Requests the built-in parameter definitions of the named categories; DocumentTitles holds
    /// one title.
    /// </summary>
    public class AllBuiltInParameterDefinitionsQuery : IQuery<List<CW_Definition>>
    {
        public string DocumentTitles { get; set; }
        public IEnumerable<string> CategoryNames { get; set; }
    }
}
