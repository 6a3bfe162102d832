/*
 * Rebuilds nested extensible storage entities as objects of each property's type, recursing
 * through the readers it is given. For each property marked with CW_FieldInformation it tries
 * three shapes in order: a single Entity, then an IList<Entity>, then an IDictionary keyed by Guid
 * or ElementId with Entity values. A failing attempt throws into a catch that only keeps the
 * message, and the next attempt runs. The first attempt that succeeds assigns the property. Each
 * nested object is created empty and then passed through every reader in the sequence.
 */
using Autodesk.Revit.DB.ExtensibleStorage;
using Autodesk.Revit.DB;
using System;
using System.Collections;
using System.Collections.Generic;
using RevitInteractionContracts.Attributes;
using System.Linq;
using System.Reflection;
using RevitInteractionContracts.Models;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class ExtensibleStorageReader : IValueReader
    {
        public object Read(Entity entity, object returnObject, IEnumerable<IValueReader> readers)
        {
            var returnProperties = returnObject.GetType().GetProperties();
            foreach (var property in returnProperties)
            {
                var genericPropertyType = property.PropertyType;
                if (property.GetCustomAttribute<CW_FieldInformation>() is CW_FieldInformation cwFildInfo)
                {
                    try
                    {
                        // try to read as nested Schema Entity
                        var readEntity = entity.Get<Entity>(property.Name);
                        // An empty schema GUID is treated as no nested entity: nothing is
                        // assigned, and the list attempt runs next.
                        if (readEntity.SchemaGUID != Guid.Empty)
                        {
                            // The property's type needs a public parameterless constructor for
                            // this creation.
                            var item = Activator.CreateInstance(genericPropertyType);
                            foreach (var reader in readers)
                            {
                                // Every reader in the sequence fills item in turn, and because the
                                // same sequence is passed down, entities nested inside it are read
                                // at any depth.
                                reader.Read(readEntity, item, readers);
                            }
                            property.SetValue(returnObject, item);
                            continue;
                        }
                    }
                    catch (Exception e)
                    {
                        var message = e.Message;
                    }
                    try
                    {
                        // try to read as collection of nested Schema Entities
                        var firstEntityInList = entity.Get<IList<Entity>>(property.Name);
                        var fakeList = typeof(List<>);
                        var constructedListType = fakeList.MakeGenericType(genericPropertyType);
                        // The list is created from the property's own type, which therefore needs
                        // a public parameterless constructor, such as List<T> has. Otherwise
                        // creation throws and the dictionary attempt runs.
                        var list = (IList)Activator.CreateInstance(genericPropertyType);
                        // Only the first element's schema GUID is checked. An empty list, or one
                        // whose first entity has no schema, leaves the new list empty, and that
                        // empty list is still assigned.
                        if (firstEntityInList.Count() > 0 && firstEntityInList.First().SchemaGUID != Guid.Empty)
                        {
                            foreach (var item in firstEntityInList)
                            {
                                var input = Activator.CreateInstance(genericPropertyType.GetGenericArguments()[0]);
                                foreach (var reader in readers)
                                {
                                    reader.Read(item, input, readers);
                                }
                                list.Add(input);
                            }
                        }
                        property.SetValue(returnObject, list);
                        continue;
                    }
                    catch (Exception e)
                    {
                        var message = e.Message;
                    }
                    try
                    {
                        // try to read as dictionary of nested Schema Entities
                        var dictionaryGenericType = genericPropertyType.GetGenericArguments()[0];
                        // The key type is the first generic argument. Only Guid and CW_ElementId
                        // keys are handled, and any other key type leaves the property untouched.
                        if( dictionaryGenericType == typeof(Guid))
                        {
                            var firstEntityInDictionary = entity.Get<IDictionary<Guid, Entity>>(property.Name);
                            var dictionary = (IDictionary)Activator.CreateInstance(genericPropertyType);
                            // As with lists, only the first entry decides: an empty dictionary, or
                            // one whose first value has no schema, is assigned empty.
                            if (firstEntityInDictionary.Count() > 0 && firstEntityInDictionary.First().Value.SchemaGUID != Guid.Empty)
                            {
                                foreach (var item in firstEntityInDictionary)
                                {
                                    var input = Activator.CreateInstance(genericPropertyType.GetGenericArguments()[1]);
                                    foreach (var reader in readers)
                                    {
                                        reader.Read(item.Value, input, readers);
                                    }
                                    dictionary.Add(item.Key, input);
                                }
                            }
                            property.SetValue(returnObject, dictionary);
                            continue;
                        }
                        else if(dictionaryGenericType == typeof(CW_ElementId))
                        {
                            // Revit stores these keys as ElementId; each is converted to
                            // CW_ElementId by its integer value before insertion.
                            var firstEntityInDictionary = entity.Get<IDictionary<ElementId, Entity>>(property.Name);
                            var dictionary = (IDictionary)Activator.CreateInstance(genericPropertyType);
                            if (firstEntityInDictionary.Count() > 0 && firstEntityInDictionary.First().Value.SchemaGUID != Guid.Empty)
                            {
                                foreach (var item in firstEntityInDictionary)
                                {
                                    var key = new CW_ElementId(item.Key.IntegerValue);
                                    var input = Activator.CreateInstance(genericPropertyType.GetGenericArguments()[1]);
                                    foreach (var reader in readers)
                                    {
                                        reader.Read(item.Value, input, readers);
                                    }
                                    dictionary.Add(key, input);
                                }
                            }
                            property.SetValue(returnObject, dictionary);
                        }
                    }
                    catch (Exception e)
                    {
                        var message = e.Message;
                    }
                }
            }
            // Properties for which no attempt succeeded keep whatever value the object already
            // had.
            return returnObject;
        }
    }
}
