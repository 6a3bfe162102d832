/*
 * Writes an object's values into an extensible storage entity, with the full saver list passed
 * alongside.
 */
using System.Collections.Generic;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public interface IValueSaver
    {
        void Save(object inputToSave, Entity entity, IEnumerable<IValueSaver> savers);
    }
}
