/*
 * Turns UV fields of a Revit extensible storage entity into System.Windows.Point values on an
 * object's properties, for properties marked with CW_FieldInformation. U becomes X and V becomes
 * Y, giving one point for a single field and one per item for a list. Dictionaries go to
 * DictionaryReader. UvSaver performs the reverse mapping when writing.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using System.Windows;
using Point = System.Windows.Point;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class UvReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach (var property in returnObject.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cwFildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cwFildInfo.DisplayUnitType.ToString());
                    if (pType.Name == typeof(Point).Name)
                    {
                        var uv = entity.Get<UV>(property.Name, displayUnitType);
                        // For example, a stored UV of (2.5, 4.0) becomes Point(2.5, 4.0).
                        property.SetValue(returnObject, new Point(uv.U, uv.V));
                    }
                    else if (typeof(IList<Point>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<UV>>(property.Name, displayUnitType);
                        // A fresh List<Point> is assigned regardless of the declared list type.
                        var input = new List<Point>();
                        foreach (var item in storedList)
                        {
                            input.Add(new Point(item.U, item.V));
                        }
                        property.SetValue(returnObject, input);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(Autodesk.Revit.DB.Point).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
