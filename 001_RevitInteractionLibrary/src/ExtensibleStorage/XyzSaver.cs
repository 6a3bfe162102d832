/*
 * Converts WPF Vector3D-valued properties into Revit XYZ and writes them into an extensible
 * storage Entity, as one of the savers run by ExtensibleStorageHandler.Save. For properties
 * carrying CW_FieldInformation, it handles a single vector, a list of vectors, or a dictionary
 * keyed by Vector3D. Vectors are rebuilt component by component because Create declares these
 * fields as XYZ.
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
using XYZ = Autodesk.Revit.DB.XYZ;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class XyzSaver : IValueSaver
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
                    // The CW unit name must match a Revit DisplayUnitType member, or Enum.Parse
                    // throws ArgumentException.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), fieldInformation.DisplayUnitType.ToString());

                    // X, Y and Z are copied one to one. For example, Vector3D(1, 2, 3) is stored
                    // as new XYZ(1, 2, 3), and no unit conversion happens here.
                    if (propertyValue is Vector3D value)
                    {
                        //set the value in the entity
                        entity.Set(property.Name, new XYZ(value.X, value.Y, value.Z), displayUnitType);
                        continue;
                    }

                    if (propertyValue is IList<Vector3D> arrayValue)
                    {
                        // The stored array must hold XYZ, so each Vector3D is converted into a new
                        // list in its original order. An empty list stays empty.
                        IList<XYZ> returnArray = new List<XYZ>();
                        foreach (var xyz in arrayValue)
                        {
                            var uiXyz = new XYZ(xyz.X, xyz.Y, xyz.Z);
                            returnArray.Add(uiXyz);
                        }

                        //set the array value in the entity
                        entity.Set(property.Name, returnArray, displayUnitType);
                        continue;
                    }

                    // The dictionary is matched by its key type's simple Name ("Vector3D") and
                    // written by DictionaryWriter.
                    if (typeof(IDictionary).IsAssignableFrom(propertyType) &&
                        propertyType.GetGenericArguments()[0].Name == typeof(Vector3D).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, property, displayUnitType);
                    }
                }
            }
        }
    }
}
