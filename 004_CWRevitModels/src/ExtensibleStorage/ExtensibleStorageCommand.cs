namespace CW_Revit.Models.ExtensibleStorage
{
    /// <summary>
    /// Names the element to write onto and the object to store. No document title is carried.
    /// </summary>
    public class ExtensibleStorageCommand
    {
        public string ElementId { get; set; }
        public object ObjectToSave { get; set; }
    }
}
