/*
 * Asks for light family symbol records by document title and unique id, as a list.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilySymbols
{
    public class FamilySymbolLightQuery : IQuery<List<CW_FamilySymbolLight>>
    {
        public string DocumentTitle { get; set; }
        public string UniqueId { get; set; }
    }
}
