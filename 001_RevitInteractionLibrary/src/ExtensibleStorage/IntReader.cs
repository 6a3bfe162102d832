/*
 * Populates int properties of an object from a Revit extensible storage entity, reading the field
 * of the same name with the display unit given by the property's CW_FieldInformation attribute. An
 * int or a list of ints is assigned directly, and a dictionary with int keys is passed to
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
    public class IntReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach (var property in returnObject.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cw_FildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cw_FildInfo.DisplayUnitType.ToString());
                    // EnumReader also reads int fields, but an enum property's type name is its
                    // own, so it is not picked up here.
                    if (pType.Name == typeof(int).Name)
                    {
                        var convertedValue = entity.Get<int>(property.Name, displayUnitType);
                        property.SetValue(returnObject, convertedValue);
                    }
                    else if (typeof(IList<int>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<int>>(property.Name, displayUnitType);
                        property.SetValue(returnObject, storedList);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(int).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
