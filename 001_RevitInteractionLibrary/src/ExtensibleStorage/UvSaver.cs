/*
 * Writes Point properties of an object into UV fields of a Revit extensible storage entity, the
 * inverse of UvReader: X becomes U and Y becomes V. Only properties marked with
 * CW_FieldInformation are written, under the property's name and with the attribute's unit. Lists
 * are converted item by item, and dictionaries go to DictionaryWriter.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Enums;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using System.Windows;
using Point = System.Windows.Point;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class UvSaver : IValueSaver
    {
        public void Save(object inputToSave, Entity entity, IEnumerable<IValueSaver> savers)
        {
            foreach (PropertyInfo pInfo in inputToSave.GetType().GetProperties())
            {
                var pType = pInfo.PropertyType;
                // The value is read for every public property before the attribute check, so each
                // getter runs even on unmarked properties.
                var value = pInfo.GetValue(inputToSave);
                if (pInfo.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cwFildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cwFildInfo.DisplayUnitType.ToString());
                    // Unlike the readers, this tests the runtime value. A null value therefore
                    // skips both the point and list branches, leaving only the dictionary check on
                    // the declared type.
                    if (value is Point input)
                    {
                        entity.Set(pInfo.Name, new Autodesk.Revit.DB.UV(input.X, input.Y), displayUnitType);
                    }
                    else if (value is IList<Point> inputList)
                    {
                        IList<UV> list = new List<UV>();
                        foreach (var item in inputList)
                        {
                            var UvOutput = new Autodesk.Revit.DB.UV(item.X, item.Y);
                            list.Add(UvOutput);
                        }
                        entity.Set<IList<UV>>(pInfo.Name, list, displayUnitType);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(Autodesk.Revit.DB.Point).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, pInfo, displayUnitType);
                    }
                }
            }
        }
    }
}
