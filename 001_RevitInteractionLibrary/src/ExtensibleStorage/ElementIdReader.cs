/*
 * Fills CW_ElementId properties of an object from a Revit extensible storage entity, reading each
 * field by the property's name with the unit taken from its CW_FieldInformation attribute. Revit
 * returns ElementId values, which are rebuilt as CW_ElementId from their integer value, one by one
 * for lists. Dictionaries keyed by CW_ElementId are passed to DictionaryReader.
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
    public class ElementIdReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach (var property in returnObject.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cw_FildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cw_FildInfo.DisplayUnitType.ToString());
                    if (pType.Name == typeof(CW_ElementId).Name)
                    {
                        var convertedValue = entity.Get<ElementId>(property.Name, displayUnitType);
                        // Only IntegerValue crosses over, so a stored ElementId of 12345 becomes
                        // new CW_ElementId(12345).
                        property.SetValue(returnObject, new CW_ElementId(convertedValue.IntegerValue));
                    }
                    else if (typeof(IList<CW_ElementId>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<ElementId>>(property.Name, displayUnitType);
                        // A new List<CW_ElementId> is built and assigned whatever the declared
                        // list type is, so the property must accept a List<CW_ElementId>.
                        var input = new List<CW_ElementId>();
                        foreach( var item in storedList)
                        {
                            input.Add(new CW_ElementId(item.IntegerValue));
                        }
                        property.SetValue(returnObject, input);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(CW_ElementId).Name)
                    {
                        // The dictionary check looks only at the first generic argument, which is
                        // the key type.
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
