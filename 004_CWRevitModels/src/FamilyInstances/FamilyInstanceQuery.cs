/*
 * Asks for full family instance models by document title and one unique id, as a list.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceQuery : IQuery<List<CW_FamilyInstance>>
    {
        public string DocumentTitle { get; set; }
        public string UniqueId { get; set; }
    }
}
