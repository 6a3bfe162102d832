/*
 * Identifies a group type lookup by document title and string id, answered with a list of
 * CW_GroupTypeLight.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.GroupTypes
{
    public class GroupTypeLightQuery : IQuery<List<CW_GroupTypeLight>>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }
}
