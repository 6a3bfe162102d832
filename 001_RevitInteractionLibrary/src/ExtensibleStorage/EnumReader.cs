/*
 * Fills enum-typed properties of an object from a Revit extensible storage entity, for properties
 * marked with CW_FieldInformation. Each value is first read as an int and mapped to the enum by
 * number. If that read throws, the field is read again as a string and parsed by member name. Enum
 * lists get the same two attempts, and enum-keyed dictionaries go to DictionaryReader.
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
	public class EnumReader : IValueReader
    {
        public object Read(Entity entity, object objectToReturn, IEnumerable<IValueReader> readers)
        {
            foreach (var property in objectToReturn.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cwFildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cwFildInfo.DisplayUnitType.ToString());
                    if (pType.IsEnum)
                    {
                        try
                        {
                            var temp = entity.Get<int>(property.Name, displayUnitType);
                            // Enum.ToObject does not check that the number is a defined member, so
                            // a stored 7 for an enum with members 0 to 2 yields the value 7 cast
                            // to that enum.
                            property.SetValue(objectToReturn, Enum.ToObject(pType, temp));
                        }
                        catch(Exception e)
                        {
                            // Enum.Parse here is case sensitive and throws when the text names no
                            // member, and that exception is not caught.
                            var temp = entity.Get<string>(property.Name, displayUnitType);
                            property.SetValue(objectToReturn, Enum.Parse(pType, temp));
                        }                    
                    }
                    else if ((typeof(IList).IsAssignableFrom(pType) || pType.IsGenericType && pType.GetGenericTypeDefinition() == typeof(IList<>)) && pType.GetGenericArguments()[0].IsEnum)
                    {
                        // the nested generic type
                        var nestedgenericListType = pType.GetGenericArguments()[0];
                        // The list is created from the property's own type, a List of the enum for
                        // an IList<> property, so that type must have a public parameterless
                        // constructor.
                        var list = (IList)Activator.CreateInstance(pType.IsInterface ? typeof(List<>).MakeGenericType(nestedgenericListType) : pType);
                        try
                        {
                            // Entity.Get runs before any item is added, so if the int read throws,
                            // the string fallback starts with an empty list.
                            var temp = entity.Get<IList<int>>(property.Name, displayUnitType);
                            foreach (var item in temp)
                            {
                                list.Add(Enum.ToObject(nestedgenericListType, item));
                            }
                        }
                        catch (Exception e)
                        {
                            var temp = entity.Get<IList<string>>(property.Name, displayUnitType);
                            foreach (var item in temp)
                            {
                                list.Add(Enum.Parse(nestedgenericListType, item));
                            }
                        }
                        property.SetValue(objectToReturn, list);
                    }
                    else if(typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].IsEnum)
                    {
                        DictionaryReader.Read(objectToReturn, entity, property, displayUnitType);
                    }
                }
            }
            return objectToReturn;
        }
    }
}
