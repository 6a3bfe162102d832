using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests minimal element models; an empty id asks for every element.
    /// </summary>
    public class ElementMinimalQuery : IQuery<List<CW_ElementMinimal>>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }
}
