/*
 * Carries the filters for a category lookup over several documents: an id-or-name match, whether
 * categories must hold elements, and the category types to include.
 */
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using System.Collections.Generic;

namespace CW_Revit.Models.Categories
{
    public class CategoryQuery : IQuery<List<CW_Category>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public string IdOrName { get; set; }
        public bool MustContainElements { get; set; }
        public IEnumerable<CW_CategoryType> categoryTypes { get; set; }
    }
}
