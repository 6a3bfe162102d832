/*
 * Carries the document title and name used to fetch one definition.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.Definitions
{
    public class DefinitionNameQuery : IQuery<CW_Definition>
    {
        public string Name { get; set; }
        public string DocumentTitle { get; set; }
    }
}
