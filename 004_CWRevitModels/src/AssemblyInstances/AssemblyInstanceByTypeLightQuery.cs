/*
 * Carries the document title and type id used to look up assembly instances, returned as light
 * models.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.AssemblyInstances
{
    public class AssemblyInstanceByTypeLightQuery : IQuery<List<CW_AssemblyInstanceLight>>
    {
        public string DocumentTitle { get; set; }
        public string TypeId { get; set; }
    }
}
