/*
 * Reads float fields of a Revit extensible storage entity into the matching properties of an
 * object. Each property's name is used as the field name, and its CW_FieldInformation unit is used
 * as the display unit for conversion. Unmarked properties are left alone. A float or a list of
 * floats is assigned straight from the entity, and a dictionary whose key is float is delegated to
 * DictionaryReader.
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
    public class FloatReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach( var property in returnObject.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if( property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cw_FildInfo)
                {
                    // This parse runs for every marked property, even one of another type, so an
                    // attribute unit with no Revit counterpart makes Enum.Parse throw before any
                    // type check.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cw_FildInfo.DisplayUnitType.ToString());
                    if ( pType.Name == typeof(float).Name)
                    {
                        var convertedValue = entity.Get<float>(property.Name, displayUnitType );
                        property.SetValue(returnObject, convertedValue);
                    }
                    else if (typeof(IList<float>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<float>>(property.Name, displayUnitType);
                        property.SetValue(returnObject, storedList);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(float).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
