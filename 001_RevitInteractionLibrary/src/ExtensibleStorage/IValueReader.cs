/*
 * Reads an entity's stored values into the given object and returns the result, with the full set
 * of readers passed alongside.
 */
using System.Collections.Generic;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public interface IValueReader
    {
        object Read(Entity entity, object objectToReturn, IEnumerable<IValueReader> readers);
    }
}
