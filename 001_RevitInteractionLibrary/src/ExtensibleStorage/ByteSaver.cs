/*
 * Writes the byte-valued properties of an object into a Revit extensible storage Entity, as one
 * step in the run of savers that ExtensibleStorageHandler.Save drives. For each property carrying
 * CW_FieldInformation, it checks for a single byte, a list of bytes, or a dictionary keyed by
 * byte. It writes the first match under the property's name and moves on.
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
    public class ByteSaver : IValueSaver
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
                    // The unit name is parsed into Revit's DisplayUnitType; a name the Revit enum
                    // lacks throws ArgumentException.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), fieldInformation.DisplayUnitType.ToString());

                    // Pattern matching on a boxed value needs the exact type. An int property
                    // holding 5 does not match here, even though 5 fits in a byte.
                    if (propertyValue is byte value)
                    {
                        //set the value in the entity
                        entity.Set(property.Name, value, displayUnitType);
                        continue;
                    }

                    // Both List<byte> and byte[] implement IList<byte>, so either is passed to
                    // Entity.Set unchanged.
                    if (propertyValue is IList<byte> arrayValue)
                    {
                        //set the array value in the entity
                        entity.Set(property.Name, arrayValue, displayUnitType);
                        continue;
                    }

                    // The dictionary is chosen by its key type's simple Name ("Byte"), not by its
                    // value type.
                    if (typeof(IDictionary).IsAssignableFrom(propertyType) &&
                        propertyType.GetGenericArguments()[0].Name == typeof(byte).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, property, displayUnitType);
                    }
                }
            }
        }
    }
}
