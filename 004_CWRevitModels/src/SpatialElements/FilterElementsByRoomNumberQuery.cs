using System.Collections.Generic;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// FilterElementsByRoomNumberQuery Query
    /// </summary>
    public class FilterElementsByRoomNumberQuery : IQuery<List<string>>
    {
        /// <summary>
        /// Active document title.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Element unique ids to filter.
        /// </summary>
        public IEnumerable<string> ElementIds { get; set; }

        /// <summary>
        /// Number string to filter by.
        /// </summary>
        public string Number { get; set; }
    }

    /// <summary>
    /// FilterElementsBySpaceNumberQuery Query
    /// </summary>
    public class FilterElementsBySpaceNumberQuery : IQuery<List<string>>
    {
        /// <summary>
        /// Active document title.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Element unique ids to filter.
        /// </summary>
        public IEnumerable<string> ElementIds { get; set; }

        /// <summary>
        /// Number string to filter by.
        /// </summary>
        public string Number { get; set; }
    }
}
