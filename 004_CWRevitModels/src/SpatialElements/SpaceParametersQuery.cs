using System.Collections.Generic;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// SpaceParametersQuery
    /// </summary>
    public class SpaceParametersQuery : IQuery<List<CW_Parameter>>
    {
        /// <summary>
        /// Active document title.
        /// </summary>
        public string DocumentTitle { get; set; }
    }
}
