/*
 * Declares how an object is saved into an extensible storage entity, read back into a given object
 * and created in a document.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public interface IExtensibleStorageHandler
    {
        void Save(object objectToSave, Entity entity);
        object Read(Entity entity, object returnObject);
        void Create(Document document, object extensibleStorage);
    }
}
