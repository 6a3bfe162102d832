/*
 * Asks for minimal family instance records by document title and a set of string symbol ids.
 */
using System.Collections.Generic;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceMinimalBySymbolIdQuery : IQuery<List<CW_FamilyInstanceMinimal>>
    {
        public IEnumerable<string> SymbolIds { get; set; }
        public string DocumentTitle { get; set; }
    }
}
