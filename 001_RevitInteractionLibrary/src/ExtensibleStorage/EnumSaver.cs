/*
 * Writes the enum-typed properties of an object that carry CW_FieldInformation into a Revit
 * extensible-storage Entity. Each value goes under a field named after its property. A single enum
 * or a list of enums is stored as integers first. If Revit rejects that with its
 * ArgumentException, the members' names are stored instead. Dictionaries with int keys are passed
 * to DictionaryWriter.Write, and all other property types are not written here.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class EnumSaver : IValueSaver
    {
        public void Save(object inputToSave, Entity entity, IEnumerable<IValueSaver> savers)
        {
            var propertyInfos = inputToSave.GetType().GetProperties();
            foreach (var propertyInfo in propertyInfos)
            {
                var propType = propertyInfo.PropertyType;
                // The getter runs for every public property, marked or not, before the attribute
                // is checked.
                var value = propertyInfo.GetValue(inputToSave);
                var att = propertyInfo.GetCustomAttribute<CW_FieldInformation>();
                if (att != null)
                {
                    var display = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), att.DisplayUnitType.ToString());
                    if (propType.IsEnum)
                    {
                        // Example: a member named Red with value 2 is stored as 2, or as "Red" if
                        // Revit's setter throws its ArgumentException for the int. The (int)
                        // unboxing works only for enums whose underlying type is int; any other
                        // exception reaches the last catch and is rethrown.
                        try
                        {
                            entity.Set(propertyInfo.Name, (int)value, display);
                        }
                        catch (Autodesk.Revit.Exceptions.ArgumentException)
                        {
                            entity.Set(propertyInfo.Name, value.ToString(), display);
                        }
                        catch (Exception e)
                        {
                            throw e;
                        }
                    }
                    else if (value is IList enumerable && propType.GetGenericArguments()[0].IsEnum)
                    {
                        // A null value fails the IList test and drops to the dictionary check.
                        // After a rejection, the whole list is written again as names, never a mix
                        // of ints and names.
                        try
                        {
                            IList<int> list = new List<int>();
                            foreach (var item in enumerable) list.Add((int)item);
                            entity.Set(propertyInfo.Name, list, display);
                        }
                        catch (Autodesk.Revit.Exceptions.ArgumentException)
                        {
                            IList<string> list = new List<string>();
                            foreach (var item in enumerable) list.Add(item.ToString());
                            entity.Set(propertyInfo.Name, list, display);
                        }
                        catch (Exception e)
                        {
                            throw e;
                        }
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(propType) &&
                             propType.GetGenericArguments()[0].Name == typeof(int).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, propertyInfo, display);
                    }
                }
            }
        }
    }
}
