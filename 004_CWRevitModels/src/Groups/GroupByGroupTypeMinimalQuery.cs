/*
 * Takes the same inputs as the light group-type lookup, but its answer is a list of
 * CW_GroupMinimal.
 */
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Groups
{
    public class GroupByGroupTypeMinimalQuery : IQuery<List<CW_GroupMinimal>>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }
}
