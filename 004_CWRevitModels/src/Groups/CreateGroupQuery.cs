/*
 * Holds a batch of CreateGroupRequest items whose answer is a list of CreateGroupResponse.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;

namespace CW_Revit.Models.Groups
{
    public class CreateGroupQuery : IQuery<List<CreateGroupResponse>>
    {
        public IEnumerable<CreateGroupRequest> Requests { get; set; }
    }
}
