/*
 * Asks for light family instance records by document title and spatial element unique id only, as
 * a list.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilyInstanceSpatialElements
{
    public class FamilyInstanceSpatialElementQuery : IQuery<List<CW_FamilyInstanceLight>>
    {
        public string DocumentTitle { get; set; }
        public string SpatialUniqueId { get; set; }
    }
}
