using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Requests the elements in the named categories, or, inverted, those outside them.
    /// </summary>
    public class ElementsInCategoriesQuery : IQuery<List<CW_ElementLight>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public IEnumerable<string> Categories { get; set; }
        public bool Inverted { get; set; }
    }
}
