/*
 * Carries one document title and the category names whose definitions should be fetched.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Models;
using System.Collections.Generic;

namespace CW_Revit.Models.Definitions
{
    public class DefinitionsWithinCategoriesQuery : IQuery<List<CW_Definition>>
    {
        public string DocumentTitle { get; set; }
        public IEnumerable<string> CategoryNames { get; set; }
    }
}
