/*
 * Asks for full family symbol models by unique id and document title, as a list.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilySymbols
{
    public class FamilySymbolQuery : IQuery<List<CW_FamilySymbol>>
    {
        public string UniqueId { get; set; }
        public string DocumentTitle { get; set; }
    }
}
