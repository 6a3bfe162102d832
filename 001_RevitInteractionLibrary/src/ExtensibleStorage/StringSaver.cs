/*
 * Writes an object's string-valued properties into a Revit extensible storage entity by
 * reflection. Each public property marked with CW_FieldInformation is written, with its unit, to
 * the field that has the property's name. Single strings and string lists are set directly.
 * Dictionaries whose keys are strings or enums go through DictionaryWriter. Any other property is
 * skipped.
 */
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class StringSaver : IValueSaver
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
                    // The unit is mapped by enum member name, as in ShortSaver, and a name that
                    // DisplayUnitType lacks throws.
                    var displayUnitType = (DisplayUnitType) System.Enum.Parse(typeof(DisplayUnitType),
                        fieldInformation.DisplayUnitType.ToString());

                    // A null property value matches neither the string test nor the list test.
                    if(value is string str)
                    {
                        entity.Set(propertyInfo.Name, str, displayUnitType);
                    }
                    else if(value is IList<string> strings)
                    {
                        entity.Set(propertyInfo.Name, strings, displayUnitType);
                    }
                    else if(typeof(IDictionary).IsAssignableFrom(type))
                    {
                        // The dictionary is handed on when its first generic argument is named
                        // String or is any enum, as in Dictionary<SomeEnum, int>. Other key types
                        // are skipped.
                        if(type.GetGenericArguments()[0].Name == typeof(string).Name ||
                           type.GetGenericArguments()[0].IsEnum)
                        {
                            DictionaryWriter.Write(inputToSave, entity, propertyInfo, displayUnitType);
                        }
                    }
                }
            }
        }
    }
}
