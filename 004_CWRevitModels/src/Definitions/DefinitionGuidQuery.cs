/*
 * Carries the document title and Guid used to fetch one external definition.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Models;
using System;
namespace CW_Revit.Models.Definitions
{
    public class DefinitionGuidQuery : IQuery<CW_ExternalDefinition>
    {
        public Guid Guid { get; set; }
        public string DocumentTitle { get; set; }
    }
}
