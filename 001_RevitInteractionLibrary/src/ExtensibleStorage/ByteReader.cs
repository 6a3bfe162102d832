/*
 * Fills byte-typed properties of a caller's object from a Revit extensible-storage Entity, looking
 * only at properties marked with CW_FieldInformation. Each property reads the entity field named
 * like itself, using the attribute's unit mapped by name onto Revit's DisplayUnitType. Plain bytes
 * and lists assignable to IList<byte> are assigned by reflection, and dictionaries whose key is
 * byte are handed to DictionaryReader.Read. The same object comes back, with unmatched properties
 * unchanged.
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
    public class ByteReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            //отразим свойства
            foreach (var propertyInfo in returnObject.GetType().GetProperties())
            {
                //находим все свойства с attribute
                var propType = propertyInfo.PropertyType;
                var att = propertyInfo.GetCustomAttribute<CW_FieldInformation>();
                // Matching is by simple type name, so a byte? property (Nullable`1) is skipped. A
                // unit name absent from Revit's enum makes Enum.Parse throw before any value is
                // read.
                if (att != null)
                {
                    //записываем, так ли это
                    var display = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), att.DisplayUnitType.ToString());
                    //если тип == типу сущности для записи в revit элемент
                    if (propType.Name == typeof(byte).Name)
                    {
                        //Принятие значения Revit параметром
                        var value = entity.Get<byte>(propertyInfo.Name, display);
                        propertyInfo.SetValue(returnObject, value);
                    }
                    else if (typeof(IList<byte>).IsAssignableFrom(propType))
                    {
                        var value = entity.Get<IList<byte>>(propertyInfo.Name, display);
                        propertyInfo.SetValue(returnObject, value);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(propType) &&
                             propType.GetGenericArguments()[0].Name == typeof(byte).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, propertyInfo, display);
                    }
                }

            }
            return returnObject;
        }
    }
}
