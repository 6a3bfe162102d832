/*
 * Asks for light family instance records by document title and Id; the service fills Id with a
 * unique id.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceLightQuery : IQuery<List<CW_FamilyInstanceLight>>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }
}
