/*
 * Writes a tagged object into a Revit Extensible Storage entity by reflection, turning each marked
 * property whose type carries CW_Entity into a sub-entity of that attribute's schema Guid. Lists
 * become IList<Entity> and dictionaries become IDictionary<key, Entity>, each stored under the
 * property's name. Each sub-entity is filled by running every saver in the supplied sequence on
 * it, with that same sequence passed down. If this saver is in the sequence, nested entity-typed
 * properties are walked recursively to any depth.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Models;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    /// <summary>
    /// Fills only sub-entity fields itself and leaves fields of other types to the rest of the
    /// savers passed into Save.
    /// </summary>
    public class ExtensibleStorageSaver : IValueSaver
    {
        /// <summary>
        /// The savers run in the order the sequence yields them, each writing into the same child
        /// entity, so that order must be one every saver can cope with.
        /// </summary>
        public void Save(object inputToSave, Entity entity, IEnumerable<IValueSaver> savers)
        {
            // Returning before reflection keeps these three value types from being walked property
            // by property as though they were entity containers; nothing is written for them here.
            if (inputToSave is CW_ElementId
                || inputToSave is System.Windows.Point
                || inputToSave is System.Windows.Media.Media3D.Vector3D)
            {
                return;
            }

            // GetProperties returns public properties only, so a private or non-public field never
            // reaches storage even if it is tagged.
            var properties = inputToSave.GetType().GetProperties();
            foreach (var propertyInfo in properties)
            {
                var propertyType = propertyInfo.PropertyType;
                // The CW_FieldInformation attribute only gates which properties are considered;
                // none of its contents are read here.
                var fieldInfoAttribute = propertyInfo.GetCustomAttribute<CW_FieldInformation>();
                if (fieldInfoAttribute != null)
                {
                    // Checking the non-generic IList catches List<T> and similar collections. The
                    // element type is then read from the first generic argument.
                    if (typeof(IList).IsAssignableFrom(propertyType))
                    {
                        var valueType = propertyType.GetGenericArguments()[0];
                        // The element type, not the list type, must carry CW_Entity. A list of a
                        // plain type such as int is left for other savers.
                        var entityAttribute = valueType.GetAttribute<CW_Entity>();
                        if (entityAttribute != null)
                        {
                            // A null list is skipped; any other failure while writing this
                            // property is passed on to the caller.
                            try
                            {
                                var list = propertyInfo.GetValue(inputToSave);
                                if (list == null) continue;
                                var inputList = (IList)list;
                                // Example: a List<Room> holding three items, with Room tagged
                                // CW_Entity, yields three fresh entities of Room's schema Guid,
                                // stored together as one IList<Entity> field.
                                IList<Entity> entities = new List<Entity>();
                                foreach (var valueInput in inputList)
                                {
                                    // A new entity is built for every item, so nothing from an
                                    // earlier save of this list is reused or kept.
                                    Entity propEntity = new Entity(entityAttribute.Guid);
                                    foreach (var saver in savers)
                                    {
                                        saver.Save(valueInput, propEntity, savers);
                                    }
                                    entities.Add(propEntity);
                                }
                                // The whole list field is replaced. An empty source list stores an
                                // empty entity list rather than skipping the field.
                                entity.Set(propertyInfo.Name, entities);
                            }
                            catch (Exception e) { var message = e.Message; throw; }
                        }
                    }
                    else if (typeof(IDictionary).IsAssignableFrom(propertyType))
                    {
                        // Key and value types come from the two generic arguments. Only the value
                        // type needs CW_Entity; the key type picks one of the seven branches
                        // below.
                        var keyType = propertyType.GetGenericArguments()[0];
                        var valueType = propertyType.GetGenericArguments()[1];
                        var entityAttribute = valueType.GetAttribute<CW_Entity>();
                        if (entityAttribute != null)
                        {
                            try
                            {
                                var dict = propertyInfo.GetValue(inputToSave);
                                if (dict == null) continue;
                                // Going through dynamic lets each entry's Key and Value be read
                                // with their real types, so they can be added to the strongly
                                // typed dictionaries below.
                                dynamic inputDict = (IDictionary)dict;
                                // A key type outside these seven branches matches none of them,
                                // and then nothing is written for the property.
                                if (keyType == typeof(Boolean))
                                {
                                    IDictionary<Boolean, Entity> entities = new Dictionary<Boolean, Entity>();
                                    foreach (dynamic valueInput in inputDict)
                                    {
                                        Entity propEntity = new Entity(entityAttribute.Guid);
                                        foreach (var saver in savers)
                                        {
                                            saver.Save(valueInput.Value, propEntity, savers);
                                        }
                                        entities.Add(valueInput.Key, propEntity);
                                    }
                                    entity.Set(propertyInfo.Name, entities);
                                }
                                else if (keyType == typeof(Byte))
                                {
                                    IDictionary<Byte, Entity> entities = new Dictionary<Byte, Entity>();
                                    foreach (dynamic valueInput in inputDict)
                                    {
                                        Entity propEntity = new Entity(entityAttribute.Guid);
                                        foreach (var saver in savers)
                                        {
                                            saver.Save(valueInput.Value, propEntity, savers);
                                        }
                                        entities.Add(valueInput.Key, propEntity);
                                    }
                                    entity.Set(propertyInfo.Name, entities);
                                }
                                else if (keyType == typeof(CW_ElementId))
                                {
                                    // Revit stores ElementId keys, so each CW_ElementId key is
                                    // turned into a Revit ElementId built from its IntegerValue.
                                    IDictionary<ElementId, Entity> entities = new Dictionary<ElementId, Entity>();
                                    foreach (dynamic valueInput in inputDict)
                                    {
                                        Entity propEntity = new Entity(entityAttribute.Guid);
                                        foreach (var saver in savers)
                                        {
                                            saver.Save(valueInput.Value, propEntity, savers);
                                        }
                                        // Dictionary.Add throws if two source keys give the same
                                        // IntegerValue; that exception reaches the caller through
                                        // the rethrow below.
                                        entities.Add(new ElementId(valueInput.Key.IntegerValue), propEntity);
                                    }
                                    entity.Set(propertyInfo.Name, entities);
                                }
                                else if (keyType == typeof(Guid))
                                {
                                    // The remaining branches differ only in key type. Keys are
                                    // copied as they are, and each value becomes its own entity of
                                    // the value type's schema.
                                    IDictionary<Guid, Entity> entities = new Dictionary<Guid, Entity>();
                                    foreach (dynamic valueInput in inputDict)
                                    {
                                        Entity propEntity = new Entity(entityAttribute.Guid);
                                        foreach (var saver in savers)
                                        {
                                            saver.Save(valueInput.Value, propEntity, savers);
                                        }
                                        entities.Add(valueInput.Key, propEntity);
                                    }
                                    entity.Set(propertyInfo.Name, entities);
                                }
                                else if (keyType == typeof(Int32))
                                {
                                    IDictionary<Int32, Entity> entities = new Dictionary<Int32, Entity>();
                                    foreach (dynamic valueInput in inputDict)
                                    {
                                        Entity propEntity = new Entity(entityAttribute.Guid);
                                        foreach (var saver in savers)
                                        {
                                            saver.Save(valueInput.Value, propEntity, savers);
                                        }
                                        entities.Add(valueInput.Key, propEntity);
                                    }
                                    entity.Set(propertyInfo.Name, entities);
                                }
                                else if (keyType == typeof(Int16))
                                {
                                    IDictionary<Int16, Entity> entities = new Dictionary<Int16, Entity>();
                                    foreach (dynamic valueInput in inputDict)
                                    {
                                        Entity propEntity = new Entity(entityAttribute.Guid);
                                        foreach (var saver in savers)
                                        {
                                            saver.Save(valueInput.Value, propEntity, savers);
                                        }
                                        entities.Add(valueInput.Key, propEntity);
                                    }
                                    entity.Set(propertyInfo.Name, entities);
                                }
                                else if (keyType == typeof(String))
                                {
                                    IDictionary<String, Entity> entities = new Dictionary<String, Entity>();
                                    foreach (dynamic valueInput in inputDict)
                                    {
                                        Entity propEntity = new Entity(entityAttribute.Guid);
                                        foreach (var saver in savers)
                                        {
                                            saver.Save(valueInput.Value, propEntity, savers);
                                        }
                                        entities.Add(valueInput.Key, propEntity);
                                    }
                                    entity.Set(propertyInfo.Name, entities);
                                }
                            }
                            catch (Exception e) { var message = e.Message; throw; }
                        }
                    }
                    else
                    {
                        // This branch covers a single property whose own type carries CW_Entity.
                        // It is stored as one sub-entity rather than a collection.
                        var valueEntityAttribute = propertyType.GetAttribute<CW_Entity>();
                        if (valueEntityAttribute != null)
                        {
                            try
                            {
                                var value = propertyInfo.GetValue(inputToSave);
                                // A null value leaves whatever sub-entity is already stored under
                                // this name untouched.
                                if (value == null) continue;
                                // The sub-entity already stored under this field is read first.
                                // Fields in it that no saver writes on this pass survive the save.
                                var propEntity = entity.Get<Entity>(propertyInfo.Name);

                                // If the stored sub-entity has an empty schema Guid, a fresh
                                // entity of the attribute's schema is used instead. This path is
                                // taken the first time the field is saved.
                                if (propEntity.SchemaGUID == Guid.Empty)
                                {
                                    propEntity = new Entity(valueEntityAttribute.Guid);
                                }
                                foreach (var saver in savers)
                                {
                                    saver.Save(value, propEntity, savers);
                                }

                                // Setting the field again is required, because changes made to the
                                // child entity are not kept in the parent until it is set back.
                                entity.Set(propertyInfo.Name, propEntity);
                            }
                            catch (Exception e) { var message = e.Message; throw; }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Returns false for null. Otherwise it is true when the type is generic and its generic
        /// definition accepts List&lt;&gt; under IsAssignableFrom; for example List&lt;int&gt;
        /// gives true and int gives false.
        /// </summary>
        public bool IsList(Type t)
        {
            if (t == null)
            {
                return false;
            }
            return t.IsGenericType && t.GetGenericTypeDefinition().IsAssignableFrom(typeof(List<>));
        }

        /// <summary>
        /// Works like IsList, but tests the generic definition against Dictionary&lt;,&gt;; for
        /// example Dictionary&lt;string, int&gt; gives true, and null gives false.
        /// </summary>
        public bool IsDictionary(Type t)
        {
            if (t == null)
            {
                return false;
            }
            return t.IsGenericType && t.GetGenericTypeDefinition().IsAssignableFrom(typeof(Dictionary<,>));
        }
    }
}
