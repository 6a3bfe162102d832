/*
 * Request object naming a document and an integer symbol id; its answer is a bool.
 */
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilySymbols
{
    public class FamilySymbolHasInstancesQuery : IQuery<bool>
    {
        public string DocumentTitle { get; set; }
        public int SymbolId { get; set; }
    }
}
