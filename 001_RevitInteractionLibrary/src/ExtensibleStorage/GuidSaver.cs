/*
 * Writes the Guid-valued properties of an object into a Revit extensible storage Entity, as one of
 * the savers that ExtensibleStorageHandler.Save runs over the same object. Properties carrying
 * CW_FieldInformation are stored as a single Guid, as a list of Guids, or sent to DictionaryWriter
 * when the dictionary is keyed by Guid. The first test that matches decides how a property is
 * written.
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
    public class GuidSaver : IValueSaver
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
                    // The unit is matched to Revit's DisplayUnitType by name; Enum.Parse throws
                    // ArgumentException for a name Revit lacks.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), fieldInformation.DisplayUnitType.ToString());

                    // Guid is a struct, so a Guid property always holds a boxed Guid and matches
                    // here, including Guid.Empty.
                    if (propertyValue is Guid value)
                    {
                        //set the value in the entity
                        entity.Set(property.Name, value, displayUnitType);
                        continue;
                    }

                    // Both List<Guid> and Guid[] implement IList<Guid> and are stored unchanged as
                    // an array field.
                    if (propertyValue is IList<Guid> arrayValue)
                    {
                        //set the array value in the entity
                        entity.Set(property.Name, arrayValue, displayUnitType);
                        continue;
                    }

                    // Dictionaries are selected by key type Name ("Guid"), whatever the value
                    // type.
                    if (typeof(IDictionary).IsAssignableFrom(propertyType) &&
                        propertyType.GetGenericArguments()[0].Name == typeof(Guid).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, property, displayUnitType);
                    }
                }
            }
        }
    }
}
