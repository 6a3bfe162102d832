using System;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.ExtensibleStorage
{
    /// <summary>
    /// Asks whether a schema with this guid exists.
    /// </summary>
    public class SchemaExistsQuery : IQuery<bool>
    {
        public Guid SchemaGuid { get; set; }
    }
}
