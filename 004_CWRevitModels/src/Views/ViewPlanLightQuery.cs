using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.Views
{
    
    /// <summary>
    /// ViewPlanLightQuery
    /// </summary>
    public class ViewPlanLightQuery : IQuery<List<CW_ViewPlanLight>>
    {

        /// <summary>
        /// Active document documentTitle.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Document's unique id.
        /// </summary>
        public string UniqueId { get; set; }
    }

    /// <summary>
    /// Full-model counterpart of ViewPlanLightQuery, taking the same two filters.
    /// </summary>
    public class ViewPlanQuery : IQuery<List<RevitInteractionContracts.Models.CW_ViewPlan>>
    {

        /// <summary>
        /// Active document documentTitle.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Document's unique id.
        /// </summary>
        public string UniqueId { get; set; }
    }
}
