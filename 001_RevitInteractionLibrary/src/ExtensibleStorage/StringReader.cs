/*
 * Assigns string properties of an object from the same-named fields of a Revit extensible storage
 * entity, for properties that carry CW_FieldInformation, passing that attribute's unit to Revit's
 * Get. A single string or a list of strings is set directly, and a dictionary keyed by string is
 * left to DictionaryReader.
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
    public class StringReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach (var property in returnObject.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cw_FildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cw_FildInfo.DisplayUnitType.ToString());
                    // A string property matches here. EnumReader may also read a string field when
                    // its int read fails, but only for enum-typed properties.
                    if (pType.Name == typeof(string).Name)
                    {
                        var convertedValue = entity.Get<string>(property.Name, displayUnitType);
                        property.SetValue(returnObject, convertedValue);
                    }
                    else if (typeof(IList<string>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<string>>(property.Name, displayUnitType);
                        property.SetValue(returnObject, storedList);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(string).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
