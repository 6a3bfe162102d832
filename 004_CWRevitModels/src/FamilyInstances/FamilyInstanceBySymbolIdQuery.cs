/*
 * Asks for full family instance models by document title and a set of symbol ids given as strings.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceBySymbolIdQuery : IQuery<List<CW_FamilyInstance>>
    {
        public IEnumerable<string> SymbolIds { get; set; }
        public string DocumentTitle { get; set; }
    }
}
