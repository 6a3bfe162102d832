/*
 * Carries the document title and type id used to fetch assembly types as light models.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.AssemblyTypes
{
    public class AssemblyTypeLightQuery : IQuery<List<CW_AssemblyTypeLight>>
    {
        public string DocumentTitle { get; set; }
        public string TypeId { get; set; }
    }
}
