/*
 * Sets Guid properties of an object from the same-named fields of a Revit extensible storage
 * entity, for properties that carry CW_FieldInformation. Single Guids and Guid lists are taken as
 * Revit returns them, and dictionaries keyed by Guid are handed to DictionaryReader along with the
 * unit.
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
    public class GuidReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach (var property in returnObject.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cw_FildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cw_FildInfo.DisplayUnitType.ToString());
                    // Matching is by simple type name, so a Guid? property, named Nullable`1,
                    // falls through every branch and stays unset.
                    if (pType.Name == typeof(Guid).Name)
                    {
                        var convertedValue = entity.Get<Guid>(property.Name, displayUnitType);
                        property.SetValue(returnObject, convertedValue);
                    }
                    else if (typeof(IList<Guid>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<Guid>>(property.Name, displayUnitType);
                        property.SetValue(returnObject, storedList);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(Guid).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
