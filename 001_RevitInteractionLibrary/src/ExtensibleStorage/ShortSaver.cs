/*
 * Writes an object's short-valued properties into a Revit extensible storage entity by reflection.
 * Each public property marked with CW_FieldInformation goes, with its unit, to the entity field
 * that has the property's name. Single shorts and short lists are set directly, and dictionaries
 * keyed by short go through DictionaryWriter. Properties of other types are skipped.
 */
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Enums;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class ShortSaver : IValueSaver
    {
        public void Save(object inputToSave, Entity entity, IEnumerable<IValueSaver> savers)
        {
            var objectToSaveType = inputToSave.GetType();
            var properties = objectToSaveType.GetProperties();

            foreach(var propertyInfo in properties)
            {
                var type = propertyInfo.PropertyType;
                var value = propertyInfo.GetValue(inputToSave);

                var fieldInformation = propertyInfo.GetCustomAttribute<CW_FieldInformation>();

                if(fieldInformation != null)
                {
                    // The unit is matched by member name, so each name in the contract enum must
                    // also exist in DisplayUnitType, or Enum.Parse throws an ArgumentException.
                    var displayUnitType = (DisplayUnitType) System.Enum.Parse(typeof(DisplayUnitType),
                        fieldInformation.DisplayUnitType.ToString());

                    if(value is short)
                    {
                        entity.Set(propertyInfo.Name, value as short? ?? default(short),
                            displayUnitType);
                    }
                    else if(value is IList<short> shorts)
                    {
                        // IList<short> also matches short[] arrays.
                        entity.Set(propertyInfo.Name, shorts, displayUnitType);
                    }
                    else if(typeof(IDictionary).IsAssignableFrom(type) &&
                            type.GetGenericArguments()[0].Name == typeof(short).Name)
                    {
                        // The key type is matched by its simple name, Int16, on the first generic
                        // argument. This branch tests the declared property type, not the value,
                        // so it runs even when the property holds null.
                        DictionaryWriter.Write(inputToSave, entity, propertyInfo, displayUnitType);
                    }
                }
            }
        }
    }
}
