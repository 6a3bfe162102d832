/*
 * Writes the double-valued properties of an object into a Revit extensible storage Entity,
 * alongside the other savers that ExtensibleStorageHandler.Save calls on the same object. Each
 * property that has CW_FieldInformation is written as a single double, as a list of doubles, or
 * handed to DictionaryWriter when the dictionary's key type is named Double. Other properties are
 * left to the other savers.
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
    public class DoubleSaver : IValueSaver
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
                    // DisplayUnitType is matched by member name; Enum.Parse throws
                    // ArgumentException when the CW name has no Revit counterpart.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), fieldInformation.DisplayUnitType.ToString());

                    // Only a boxed double matches. A float property fails this test because its
                    // boxed value is a float, and FloatSaver handles it instead.
                    if (propertyValue is double value)
                    {
                        //set the value in the entity
                        entity.Set(property.Name, value, displayUnitType);
                        continue;
                    }

                    // Any IList<double>, such as List<double> or double[], is stored as an array
                    // field.
                    if (propertyValue is IList<double> arrayValue)
                    {
                        //set the array value in the entity
                        entity.Set(property.Name, arrayValue, displayUnitType);
                        continue;
                    }

                    // The dictionary is routed by its key type, compared through Name ("Double").
                    if (typeof(IDictionary).IsAssignableFrom(propertyType) &&
                        propertyType.GetGenericArguments()[0].Name == typeof(double).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, property, displayUnitType);
                    }
                }
            }
        }
    }
}
