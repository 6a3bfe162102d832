using System.Collections.Generic;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// RoomParametersQuery
    /// </summary>
    public class RoomParametersQuery : IQuery<List<CW_Parameter>>
    {
        /// <summary>
        /// Active document title.
        /// </summary>
        public string DocumentTitle { get; set; }
    }
}
