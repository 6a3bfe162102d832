/*
 * Wraps a batch of family instance creation requests as a query, so the creation responses come
 * back as a list.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace CW_Revit.Models.FamilyInstances
{
    public class CreateFamilyInstanceQuery : IQuery<List<CreateFamilyInstanceResponse>>
    {
        public IEnumerable<CreateFamilyInstanceRequest> Requests { get; set; }
    }
}
