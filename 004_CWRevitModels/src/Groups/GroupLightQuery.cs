/*
 * Names a document and an id for a group lookup answered with CW_GroupLight items.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Groups
{
    public class GroupLightQuery : IQuery<List<CW_GroupLight>>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }
}
