/*
 * Asks for light family instance records by document title and a set of string symbol ids.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceLightBySymbolIdQuery : IQuery<List<CW_FamilyInstanceLight>>
    {
        public IEnumerable<string> SymbolIds { get; set; }
        public string DocumentTitle { get; set; }
    }
}
