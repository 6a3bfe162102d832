/*
 * Asks for light family instance records by document title, spatial element unique id and integer
 * family symbol ids, as a list.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilyInstanceSpatialElements
{
    public class FamilyInstanceSpatialElementByFamilySymbolIdsQuery : IQuery<List<CW_FamilyInstanceLight>>
    {
        public string DocumentTitle { get; set; }
        public string SpatialUniqueId { get; set; }
        public IEnumerable<int> FamilySymbolIds { get; set; }
    }
}
