/*
 * Writes the bool-valued properties of an object into a Revit extensible storage Entity. It is one
 * of the savers that ExtensibleStorageHandler.Save runs in turn over the same object. Each public
 * property marked with CW_FieldInformation is tested against three shapes: a single bool, a list
 * of bools, or a dictionary whose key type is named Boolean. The first shape that matches is
 * written, and the loop moves on to the next property.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Media.Media3D;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class BoolSaver : IValueSaver
    {
        public void Save(object inputToSave, Entity entity, IEnumerable<IValueSaver> savers)
        {
            //get all the properties from the object to save
            var properties = inputToSave.GetType().GetProperties();

            //for each property
            foreach (var property in properties)
            {
                var propertyType = property.PropertyType;
                var propertyValue = property.GetValue(inputToSave);
                var fieldInformation = property.GetCustomAttribute<CW_FieldInformation>();

                //if the property has field information
                if (fieldInformation != null)
                {
                    // The CW enum value's member name is parsed into Revit's DisplayUnitType, so a
                    // name missing from the Revit enum makes Enum.Parse throw ArgumentException
                    // before anything is written.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), fieldInformation.DisplayUnitType.ToString());

                    if (propertyValue is bool value)
                    {
                        //set the value in the entity
                        entity.Set(property.Name, value, displayUnitType);
                        // continue skips the later tests, so this saver writes a matched property
                        // at most once.
                        continue;
                    }

                    //list array
                    if (propertyValue is IList<bool> arrayValue)
                    {
                        //set the array value in the entity
                        entity.Set(property.Name, arrayValue, displayUnitType);
                        continue;
                    }

                    // Only the first generic argument, the key, is compared, and only by its
                    // simple Name. For example, Dictionary<bool, string> qualifies because
                    // typeof(bool).Name is "Boolean", whatever its value type is.
                    if (typeof(IDictionary).IsAssignableFrom(propertyType) &&
                        propertyType.GetGenericArguments()[0].Name == typeof(bool).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, property, displayUnitType);
                    }
                }
            }
        }
    }
}
