/*
 * Wraps a batch of assembly instance creation requests so they can be sent through the query
 * executor and answered with responses.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace CW_Revit.Models.AssemblyInstances
{
    public class PostAssemblyInstanceQuery : IQuery<List<CreateAssemblyInstanceResponse>>
    {
        public IEnumerable<CreateAssemblyInstanceRequest> Requests { get; set; }
    }
}
