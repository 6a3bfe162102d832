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
    /// <summary>
    /// Writes int-valued annotated properties, int lists and int-keyed dictionaries into the
    /// entity.
    /// </summary>
    public class IntSaver : IValueSaver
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
                    // The display unit is parsed by name and must exist in Revit's
                    // DisplayUnitType.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), fieldInformation.DisplayUnitType.ToString());

                    // A boxed enum does not match an int pattern, so this branch sees plain ints
                    // only.
                    if (propertyValue is int value)
                    {
                        //if property type is enum, continue because it will be serialized as an enum with a strong type enum
                        if (propertyType.IsEnum) continue;

                        //set the value in the entity
                        entity.Set(property.Name, value, displayUnitType);
                        continue;
                    }

                    //list array
                    if (propertyValue is IList<int> arrayValue)
                    {
                        //set the array value in the entity
                        entity.Set(property.Name, arrayValue, displayUnitType);
                        continue;
                    }

                    // Compared by key name, so an enum-keyed dictionary does not match here, even
                    // though the schema stores such keys as int.
                    if (typeof(IDictionary).IsAssignableFrom(propertyType) &&
                        propertyType.GetGenericArguments()[0].Name == typeof(int).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, property, displayUnitType);
                    }
                }
            }
        }
    }
}
