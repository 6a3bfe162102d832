using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests the elements whose geometry intersects the given element.
    /// </summary>
    public class GetIntersectingElementsQuery : IQuery<List<CW_ElementLight>>
    {
        public string DocumentTitle { get; set; }
        public string IntersectingUniqueId { get; set; }
    }
}
