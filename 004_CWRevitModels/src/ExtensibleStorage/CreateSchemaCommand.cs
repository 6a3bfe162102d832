/*
 * Carries a document title and object to store when CreateSchemaCommandHandler creates a schema.
 */
namespace CW_Revit.Models.ExtensibleStorage
{
    public class CreateSchemaCommand
    {
        public string DocumentTitle { get; set; }
        public object ObjectToCreate { get; set; }
        public string VendorId { get; set; }
        public string Documentation { get; set; }
    }
}
