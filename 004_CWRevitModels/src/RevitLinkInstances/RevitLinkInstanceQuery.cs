using System.Collections.Generic;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.RevitLinkInstances
{

    /// <summary>
    /// RevitLinkInstanceQuery
    /// </summary>
    public class RevitLinkInstanceQuery : IQuery<List<CW_RevitLinkInstance>>
    {

        /// <summary>
        /// Active document documentTitle.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Document's unique id.
        /// </summary>
        public string Id { get; set; }
    }
}
