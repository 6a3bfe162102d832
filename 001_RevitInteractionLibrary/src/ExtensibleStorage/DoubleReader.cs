/*
 * Copies double values from a Revit extensible storage entity into the properties of an existing
 * object, looking each field up by the property's name. Only properties marked with
 * CW_FieldInformation are read, and the attribute's unit becomes the display unit that Revit
 * converts the stored value into. A plain double or a list of doubles is read directly, and a
 * dictionary keyed by double goes to DictionaryReader.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class DoubleReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach (var property in returnObject.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cwFildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cwFildInfo.DisplayUnitType.ToString());
                    // Simple type names are compared, so a nullable double property, whose type
                    // name is Nullable`1, does not match here.
                    if (pType.Name == typeof(double).Name)
                    {
                        var convertedValue = entity.Get<double>(property.Name, displayUnitType);
                        property.SetValue(returnObject, convertedValue);    
                    }
                    else if (typeof(IList<double>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<double>>(property.Name, displayUnitType);
                        property.SetValue(returnObject, storedList);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(double).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
