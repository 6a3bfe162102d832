/*
 * Holds the schema GUID and element id for a schema deletion.
 */
using System;

namespace CW_Revit.Models.ExtensibleStorage
{
    public class DeleteSchemaCommand
    {
        public Guid SchemaGuid { get; set; }
        public string ElementId { get; set; }
    }
}
