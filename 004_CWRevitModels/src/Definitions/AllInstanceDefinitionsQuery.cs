using RevitInteractionContracts.Query;
using RevitInteractionContracts.Models;
using System.Collections.Generic;

namespace CW_Revit.Models.Definitions
{
    /// <summary>
    /// Requests the instance-parameter definitions of the named categories in several documents.
    /// </summary>
    public class AllInstanceDefinitionsQuery : IQuery<List<CW_Definition>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public IEnumerable<string> CategoryNames { get; set; }
        public bool MustHaveElements { get; set; }
    }
}
