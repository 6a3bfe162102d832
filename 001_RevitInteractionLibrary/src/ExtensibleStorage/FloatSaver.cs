/*
 * Writes the float-valued properties of an object into a Revit extensible storage Entity, as one
 * of the savers that ExtensibleStorageHandler.Save calls in turn. For every property carrying
 * CW_FieldInformation, it stores a single float, a list of floats, or passes a dictionary keyed by
 * float to DictionaryWriter. The property's name is the field name.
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
    public class FloatSaver : IValueSaver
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
                    // The DisplayUnitType is found by member name; if Revit has no member of that
                    // name, Enum.Parse throws ArgumentException.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), fieldInformation.DisplayUnitType.ToString());

                    // Only a boxed float matches. A double property does not, even when its value
                    // would fit, and DoubleSaver writes it instead.
                    if (propertyValue is float value)
                    {
                        //set the value in the entity
                        entity.Set(property.Name, value, displayUnitType);
                        continue;
                    }

                    // Any IList<float>, whether a list or an array, is stored as an array field.
                    if (propertyValue is IList<float> arrayValue)
                    {
                        //set the array value in the entity
                        entity.Set(property.Name, arrayValue, displayUnitType);
                        continue;
                    }

                    // The key type's simple Name ("Single") decides whether this saver writes the
                    // dictionary.
                    if (typeof(IDictionary).IsAssignableFrom(propertyType) &&
                        propertyType.GetGenericArguments()[0].Name == typeof(float).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, property, displayUnitType);
                    }
                }
            }
        }
    }
}
