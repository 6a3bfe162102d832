/*
 * Carries the document title and type id used to look up assembly instances, returned in their
 * minimal model form.
 */
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.AssemblyInstances
{
    public class AssemblyInstanceByTypeMinimalQuery : IQuery<List<CW_AssemblyInstanceMinimal>>
    {
        public string DocumentTitle { get; set; }
        public string TypeId { get; set; }
    }
}
