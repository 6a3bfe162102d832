/*
 * Names a document and a group type id whose groups are returned as a CW_GroupLight list.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Groups
{
    public class GroupByGroupTypeLightQuery : IQuery<List<CW_GroupLight>>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }
}
