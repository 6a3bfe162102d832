/*
 * Converts CW_ElementId-valued properties into Revit ElementIds and writes them into an extensible
 * storage Entity, as one of the savers run by ExtensibleStorageHandler.Save. For properties
 * carrying CW_FieldInformation, it handles a single id, a list of ids, or a dictionary keyed by
 * CW_ElementId. Ids are rebuilt from their integer value, because the entity stores Revit's own
 * ElementId type, matching the ElementId fields that Create sets up.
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
    public class ElementIdSaver : IValueSaver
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
                    // The CW unit name must exist in Revit's DisplayUnitType, or Enum.Parse throws
                    // ArgumentException.
                    var displayUnitType = (DisplayUnitType)Enum.Parse(typeof(DisplayUnitType), fieldInformation.DisplayUnitType.ToString());

                    if (propertyValue is CW_ElementId value)
                    {
                        //set the value in the entity
                        entity.Set(property.Name, new ElementId(value.IntegerValue), displayUnitType);
                        continue;
                    }

                    if (propertyValue is IList<CW_ElementId> arrayValue)
                    {
                        // The list field is typed as ElementId, so each CW_ElementId is converted
                        // into a new list in the same order. An empty source list gives an empty
                        // stored array.
                        IList<ElementId> list = new List<ElementId>();

                        foreach (var id in arrayValue)
                        {
                            ElementId uiId = new ElementId(id.IntegerValue);
                            list.Add(uiId);
                        }

                        //set the array value in the entity
                        entity.Set(property.Name, list, displayUnitType);
                        continue;
                    }

                    // The dictionary is chosen by its key type's simple Name ("CW_ElementId");
                    // DictionaryWriter writes its entries.
                    if (typeof(IDictionary).IsAssignableFrom(propertyType) &&
                        propertyType.GetGenericArguments()[0].Name == typeof(CW_ElementId).Name)
                    {
                        DictionaryWriter.Write(inputToSave, entity, property, displayUnitType);
                    }
                }
            }
        }
    }
}
