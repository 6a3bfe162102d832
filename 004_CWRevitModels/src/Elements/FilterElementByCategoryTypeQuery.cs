using RevitInteractionContracts.Enums;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Keeps the given elements whose category is of one of the given category types.
    /// </summary>
    public class FilterElementByCategoryTypeQuery : IQuery<List<CW_ElementMinimal>>
    {
        public string DocumentTitle { get; set; }
        public IEnumerable<string> ElementIds { get; set; }
        public IEnumerable<CW_CategoryType> CategoryTypes { get; set; }
    }
}
