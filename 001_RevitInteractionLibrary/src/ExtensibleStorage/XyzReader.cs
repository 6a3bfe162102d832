/*
 * Reads XYZ fields of a Revit extensible storage entity into Vector3D properties of an object, for
 * properties marked with CW_FieldInformation, by field name and with the attribute's unit. Each
 * XYZ's X, Y and Z carry over unchanged, item by item for lists. Dictionaries keyed by Vector3D
 * are handed to DictionaryReader.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using System.Windows.Media.Media3D;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class XyzReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            foreach (var property in returnObject.GetType().GetProperties())
            {
                var pType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cwFildInfo)
                {
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), cwFildInfo.DisplayUnitType.ToString());
                    if (pType.Name == typeof(Vector3D).Name)
                    {
                        var xyz = entity.Get<XYZ>(property.Name, displayUnitType);
                        // With a length display unit, Revit converts from its internal feet before
                        // the copy, so a stored 1 foot read as millimetres gives an X of 304.8.
                        property.SetValue(returnObject, new Vector3D(xyz.X, xyz.Y, xyz.Z));
                    }
                    else if (typeof(IList<Vector3D>).IsAssignableFrom(pType))
                    {
                        var storedList = entity.Get<IList<XYZ>>(property.Name, displayUnitType);
                            // A new List<Vector3D> is built from the stored items and assigned in
                            // place of the declared list type.
                            var input = new List<Vector3D>();
                        foreach (var item in storedList)
                        {
                            input.Add(new Vector3D(item.X, item.Y, item.Z));
                        }
                        property.SetValue(returnObject, input);
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(pType) && pType.GetGenericArguments()[0].Name == typeof(Vector3D).Name)
                    {
                        DictionaryReader.Read(returnObject, entity, property, displayUnitType);
                    }
                }
            }
            return returnObject;
        }
    }
}
