/*
 * Carries the document title and integer id used to fetch one internal definition.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Models;
namespace CW_Revit.Models.Definitions
{
    public class DefinitionIdQuery : IQuery<CW_InternalDefinition>
    {
        public int Id { get; set; }
        public string DocumentTitle { get; set; }
    }
}
