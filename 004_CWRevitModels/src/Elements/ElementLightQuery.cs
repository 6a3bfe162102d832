using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests light element models; an empty unique id asks for every element.
    /// </summary>
    public class ElementLightQuery : IQuery<List<CW_ElementLight>>
    {
        public string DocumentTitle { get; set; }
        public string UniqueId { get; set; }
    }
}
