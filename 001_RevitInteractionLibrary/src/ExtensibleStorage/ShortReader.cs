/*
 * Fills short properties of an object from same-named fields of a Revit extensible storage entity,
 * only for properties marked with CW_FieldInformation, whose unit is passed to Revit for
 * conversion. Single values and lists of shorts are assigned as read, and short-keyed dictionaries
 * go to DictionaryReader.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Models;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class ShortReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach (var property in returnObject.GetType().GetProperties())
            {
                // There is no catch in this loop, so an exception on one property stops the
                // remaining properties from being read.
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cw_FildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cw_FildInfo.DisplayUnitType.ToString());
                    // The comparison is by simple type name, which for short is Int16.
                    if (pType.Name == typeof(short).Name)
                    {
                        var convertedValue = entity.Get<short>(property.Name, displayUnitType);
                        property.SetValue(returnObject, convertedValue);
                    }
                    else if (typeof(IList<short>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<short>>(property.Name, displayUnitType);
                        property.SetValue(returnObject, storedList);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(short).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
