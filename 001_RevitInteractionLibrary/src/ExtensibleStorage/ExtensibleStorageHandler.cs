/*
 * Maps plain objects onto Revit extensible storage through three operations. Create builds and
 * registers a Schema from an object's type, Save writes property values into an Entity, and Read
 * fills an object back from one. Create takes the schema's identity from CW_Entity on the class
 * and field documentation and units from CW_FieldInformation on each property. It turns .NET types
 * into Revit field types: enums to int, Vector3D to XYZ, Point to UV, CW_ElementId to ElementId,
 * and nested CW_Entity classes to sub-entities. Save and Read do no type work themselves; they
 * pass the object through every injected saver or reader. Savers write fields by property name, so
 * the entity must come from a schema holding fields of those names.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Windows.Media.Media3D;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using Point = System.Windows.Point;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    public class ExtensibleStorageHandler : IExtensibleStorageHandler
    {
        /// <summary>
        /// Every saver runs on each Save, and each one also receives this whole sequence.
        /// </summary>
        private readonly IEnumerable<IValueSaver> m_savers;
        /// <summary>
        /// Readers run in enumeration order, and each receives the object returned by the previous
        /// one.
        /// </summary>
        private readonly IEnumerable<IValueReader> m_readers;

        public ExtensibleStorageHandler(IEnumerable<IValueSaver> savers, IEnumerable<IValueReader> readers)
        {
            // The sequences are stored as given, not copied, so a lazily evaluated IEnumerable is
            // enumerated again on every Save or Read.
            m_savers = savers;
            m_readers = readers;
        }

        public void Save(object objectToSave, Entity entity)
        {
            foreach (var saver in m_savers)
            {
                // Each saver scans every property of the object and writes only the ones whose
                // values it recognises. The savers together therefore cover the object's supported
                // types.
                saver.Save(objectToSave, entity, m_savers);
            }
        }

        public object Read(Entity entity, object returnObject)
        {
            //for each reader, read the entity
            foreach (IValueReader reader in m_readers)
            {
                // Reassigning returnObject threads the result through: a reader may fill in the
                // same instance or return another, and the next reader works on that. With no
                // readers, the input object comes back unchanged.
                returnObject = reader.Read(entity, returnObject, m_readers);
            }

            //return the new object
            return returnObject;
        }

        /// <summary>
        /// Schema.Lookup is by Guid alone, so a schema already registered for this CW_Entity Guid
        /// is never rebuilt or compared with the class's current properties. The document parameter
        /// is only passed on to the recursive calls.
        /// </summary>
        public void Create(Document document, object objectToCreate)
        {
            //get the CW_Entity that has exists on the class, provides the field information
            var cwEntity = objectToCreate.GetType().GetAttribute<CW_Entity>();

            //check if the schema doesn't exist
            if (Schema.Lookup(cwEntity.Guid) == null)
            {
                var builder = new SchemaBuilder(cwEntity.Guid);
                builder.SetVendorId(cwEntity.VendorId);
                // The schema is named after the class's simple name, without its namespace.
                builder.SetSchemaName(objectToCreate.GetType().Name);
                builder.SetDocumentation(cwEntity.Documentation);

                //should be a better way, but get all the properties of the class and find its corresponding property in the attribute above, field information
                var properties = objectToCreate.GetType().GetProperties();

                // Every public property passes through the type tests below, including the
                // recursive creation of nested schemas. However, the Create*Field helpers add
                // nothing for properties that lack CW_FieldInformation.
                foreach (var property in properties)
                {
                    var propertyType = property.PropertyType;

                    //if the property type is a simple type
                    if (propertyType == typeof(bool) ||
                        propertyType == typeof(byte) ||
                        propertyType == typeof(double) ||
                        propertyType == typeof(float) ||
                        propertyType == typeof(Guid) ||
                        propertyType == typeof(int) ||
                        propertyType == typeof(short) ||
                        propertyType == typeof(string) ||
                        propertyType.IsEnum)
                    {
                        // Enums are stored as their int value. For example, an enum-typed property
                        // Status becomes an int field named Status.
                        if (propertyType.IsEnum)
                        {
                            propertyType = typeof(int);
                        }

                        CreateSimpleField(builder, propertyType, property);
                        continue;
                    }

                    // WPF's Vector3D has no Revit storage type, so it is stored as an XYZ field,
                    // which is what XyzSaver writes.
                    if (propertyType == typeof(Vector3D))
                    {
                        CreateSimpleField(builder, typeof(XYZ), property);
                        continue;
                    }

                    if (propertyType == typeof(CW_ElementId))
                    {
                        CreateSimpleField(builder, typeof(ElementId), property);
                        continue;
                    }

                    // Point is the System.Windows.Point alias here; it is stored as Revit's 2-D UV
                    // type.
                    if (propertyType == typeof(Point))
                    {
                        CreateSimpleField(builder, typeof(UV), property);
                        continue;
                    }

                    // A property whose own type carries CW_Entity becomes an Entity field that
                    // points to that type's schema.
                    var propertyCwEntity = propertyType.GetAttribute<CW_Entity>();
                    if (propertyCwEntity != null)
                    {
                        var retriveSchema = Schema.Lookup(propertyCwEntity.Guid);
                        if (retriveSchema == null)
                        {
                            // The nested schema is built first, by recursing on a new instance, so
                            // it is registered before this field refers to its Guid.
                            // Activator.CreateInstance needs a public parameterless constructor on
                            // that type.
                            var propertyEntity = Activator.CreateInstance(propertyType);
                            Create(document, propertyEntity);
                        }
                        CreateSimpleField(builder, typeof(Entity), property, propertyCwEntity.Guid);
                        continue;
                    }

                    // Lists are tested after the entity check, and the item type is the first
                    // generic argument. For example, List<double> gives an array field of double,
                    // and List<MyEnum> gives an array of int.
                    if (typeof(IList).IsAssignableFrom(propertyType))
                    {
                        var listItemType = propertyType.GetGenericArguments()[0];

                        if (listItemType == typeof(bool) ||
                            listItemType == typeof(byte) ||
                            listItemType == typeof(double) ||
                            listItemType == typeof(float) ||
                            listItemType == typeof(Guid) ||
                            listItemType == typeof(int) ||
                            listItemType == typeof(short) ||
                            listItemType == typeof(string) ||
                            listItemType.IsEnum)
                        {
                            if (listItemType.IsEnum)
                            {
                                listItemType = typeof(int);
                            }

                            CreateArrayField(builder, listItemType, property);
                            continue;
                        }

                        if (listItemType == typeof(Vector3D))
                        {
                            CreateArrayField(builder, typeof(XYZ), property);
                            continue;
                        }

                        if (listItemType == typeof(CW_ElementId))
                        {
                            CreateArrayField(builder, typeof(ElementId), property);
                            continue;
                        }

                        if (listItemType == typeof(Point))
                        {
                            CreateArrayField(builder, typeof(UV), property);
                            continue;
                        }

                        // A list of CW_Entity items becomes an array of sub-entities; the item
                        // schema is created first, just as for single nested entities.
                        var listCwEntity = listItemType.GetAttribute<CW_Entity>();
                        if (listCwEntity != null)
                        {
                            var retriveSchema = Schema.Lookup(listCwEntity.Guid);
                            if (retriveSchema == null)
                            {
                                var listEntity = Activator.CreateInstance(listItemType);
                                Create(document, listEntity);
                            }
                            CreateArrayField(builder, typeof(Entity), property, listCwEntity.Guid);
                            continue;
                        }
                    }

                    // A dictionary becomes a map field. Its key and value types are converted
                    // separately, and value types get the wider set of conversions.
                    if (typeof(IDictionary).IsAssignableFrom(propertyType))
                    {
                        var dictionaryKeyType = propertyType.GetGenericArguments()[0];
                        var dictionaryValueType = propertyType.GetGenericArguments()[1];

                        //take care of element ids and key types
                        if (dictionaryKeyType == typeof(CW_ElementId))
                        {
                            // Keys support only the ElementId and enum conversions; a Vector3D or
                            // Point key keeps its WPF type.
                            dictionaryKeyType = typeof(ElementId);
                        }

                        //take care of enum key types
                        if (dictionaryKeyType.IsEnum)
                        {
                            dictionaryKeyType = typeof(int);
                        }

                        //take care of enum value types
                        if (dictionaryValueType.IsEnum)
                        {
                            dictionaryValueType = typeof(int);
                        }

                        // Guid.Empty means the map has no sub-schema. It is replaced only when the
                        // value type is a CW_Entity class, which selects the overload below. For
                        // example, Dictionary<int, Room> with Room marked CW_Entity gives key int,
                        // value Entity, and Room's Guid.
                        var setGuid = Guid.Empty;

                        //take care of element ids and value types
                        if (dictionaryValueType == typeof(CW_ElementId))
                        {
                            dictionaryValueType = typeof(ElementId);
                        }
                        else if (dictionaryValueType == typeof(Vector3D))
                        {
                            dictionaryValueType = typeof(XYZ);
                        }
                        else if (dictionaryValueType == typeof(Point))
                        {
                            dictionaryValueType = typeof(UV);
                        }
                        else
                        {
                            var dictionaryCwEntity = dictionaryValueType.GetAttribute<CW_Entity>();

                            //take care of entities
                            if (dictionaryCwEntity != null)
                            {
                                var retriveSchema = Schema.Lookup(dictionaryCwEntity.Guid);
                                if (retriveSchema == null)
                                {
                                    var instanceCwEntity = Activator.CreateInstance(dictionaryValueType);
                                    Create(document, instanceCwEntity);
                                }
                                dictionaryValueType = typeof(Entity);
                                setGuid = dictionaryCwEntity.Guid;
                            }
                        }

                        if (setGuid != Guid.Empty)
                        {
                            CreateMappingField(builder, dictionaryKeyType, dictionaryValueType, property, setGuid);
                        }
                        else
                        {
                            CreateMappingField(builder, dictionaryKeyType, dictionaryValueType, property);
                        }
                    }
                }

                // Finish registers the schema. Later Schema.Lookup calls for this Guid, including
                // those from other recursive Create calls, find it and skip rebuilding it.
                builder.Finish();
            }
        }

        /// <summary>
        /// Create a simple field from a dune with documenation.
        /// </summary>
        /// <param name="builder"></param>
        /// <param name="type"></param>
        /// <param name="property"></param>
        private void CreateSimpleField(SchemaBuilder builder, Type type, System.Reflection.PropertyInfo property)
        {
            // A property without CW_FieldInformation gets no field, and the savers skip it as
            // well.
            var fieldInformation = property.ContainsPropertyAttribute<CW_FieldInformation>();
            if (fieldInformation != null)
            {
                // CW_UnitType.Undefined means no unit: the field receives documentation only.
                if (fieldInformation.UnitType == CW_UnitType.Undefined)
                {
                    builder.AddSimpleField(property.Name, type).SetDocumentation(fieldInformation.Documentation);
                    return;
                }

                // The CW unit name is parsed into Revit's UnitType, and Enum.Parse throws
                // ArgumentException if Revit has no member of that name.
                var unitType = (UnitType)Enum.Parse(typeof(UnitType), fieldInformation.UnitType.ToString());
                builder.AddSimpleField(property.Name, type).SetDocumentation(fieldInformation.Documentation).SetUnitType(unitType);
            }
        }

        /// <summary>
        /// Create a simple field from a dune with documenation.
        /// </summary>
        /// <param name="builder"></param>
        /// <param name="type"></param>
        /// <param name="property"></param>
        /// <param name="guid"></param>
        private void CreateSimpleField(SchemaBuilder builder, Type type, System.Reflection.PropertyInfo property, Guid guid)
        {
            var fieldInformation = property.ContainsPropertyAttribute<CW_FieldInformation>();
            if (fieldInformation != null)
            {
                if (fieldInformation.UnitType == CW_UnitType.Undefined)
                {
                    // SetSubSchemaGUID binds the Entity field to the nested schema, so stored
                    // sub-entities must belong to that schema.
                    builder.AddSimpleField(property.Name, type).SetSubSchemaGUID(guid).SetDocumentation(fieldInformation.Documentation);
                    return;
                }
                // The unit branch is the same as the plain one, with SetUnitType added at the end
                // of the chain.
                var unitType = (UnitType)Enum.Parse(typeof(UnitType), fieldInformation.UnitType.ToString());
                builder.AddSimpleField(property.Name, type).SetSubSchemaGUID(guid).SetDocumentation(fieldInformation.Documentation).SetUnitType(unitType);
            }
        }

        /// <summary>
        /// Create an array field from a dune with documenation.
        /// </summary>
        /// <param name="builder"></param>
        /// <param name="type"></param>
        /// <param name="property"></param>
        private void CreateArrayField(SchemaBuilder builder, Type type, System.Reflection.PropertyInfo property)
        {
            var fieldInformation = property.ContainsPropertyAttribute<CW_FieldInformation>();
            if (fieldInformation != null)
            {
                if (fieldInformation.UnitType == CW_UnitType.Undefined)
                {
                    // The array field's element type is the converted item type chosen by Create,
                    // such as int for an enum list.
                    builder.AddArrayField(property.Name, type).SetDocumentation(fieldInformation.Documentation);
                    return;
                }

                // The unit name is parsed into UnitType by name, with the same throw-on-mismatch
                // rule as for simple fields.
                var unitType = (UnitType)Enum.Parse(typeof(UnitType), fieldInformation.UnitType.ToString());
                builder.AddArrayField(property.Name, type).SetDocumentation(fieldInformation.Documentation).SetUnitType(unitType);
            }
        }

        /// <summary>
        /// Create an array field from a dune with documenation.
        /// </summary>
        /// <param name="builder"></param>
        /// <param name="type"></param>
        /// <param name="property"></param>
        /// <param name="guid"></param>
        private void CreateArrayField(SchemaBuilder builder, Type type, System.Reflection.PropertyInfo property, Guid guid)
        {
            var fieldInformation = property.ContainsPropertyAttribute<CW_FieldInformation>();
            if (fieldInformation != null)
            {
                if (fieldInformation.UnitType == CW_UnitType.Undefined)
                {
                    // The sub-schema Guid ties every element of this Entity array to the item
                    // type's schema.
                    builder.AddArrayField(property.Name, type).SetSubSchemaGUID(guid).SetDocumentation(fieldInformation.Documentation);
                    return;
                }

                var unitType = (UnitType)Enum.Parse(typeof(UnitType), fieldInformation.UnitType.ToString());
                builder.AddArrayField(property.Name, type).SetSubSchemaGUID(guid).SetDocumentation(fieldInformation.Documentation).SetUnitType(unitType);
            }
        }

        /// <summary>
        /// Create a mapping field, dictionary, from a dune with documenation.
        /// </summary>
        /// <param name="builder"></param>
        /// <param name="keyType"></param>
        /// <param name="valueType"></param>
        /// <param name="property"></param>
        private void CreateMappingField(SchemaBuilder builder, Type keyType, Type valueType, System.Reflection.PropertyInfo property)
        {
            var fieldInformation = property.ContainsPropertyAttribute<CW_FieldInformation>();
            if (fieldInformation != null)
            {
                if (fieldInformation.UnitType == CW_UnitType.Undefined)
                {
                    // Key and value types arrive already converted by Create, for example
                    // ElementId in place of CW_ElementId.
                    builder.AddMapField(property.Name, keyType, valueType).SetDocumentation(fieldInformation.Documentation);
                    return;
                }

                // Units apply to the map field as a whole, and the UnitType is parsed from the CW
                // name.
                var unitType = (UnitType)Enum.Parse(typeof(UnitType), fieldInformation.UnitType.ToString());
                builder.AddMapField(property.Name, keyType, valueType).SetDocumentation(fieldInformation.Documentation).SetUnitType(unitType);
            }
        }

        /// <summary>
        /// Create a mapping field, dictionary, from a dune with documenation.
        /// </summary>
        /// <param name="builder"></param>
        /// <param name="keyType"></param>
        /// <param name="valueType"></param>
        /// <param name="property"></param>
        /// <param name="guid"></param>
        private void CreateMappingField(SchemaBuilder builder, Type keyType, Type valueType, System.Reflection.PropertyInfo property, Guid guid)
        {
            var fieldInformation = property.ContainsPropertyAttribute<CW_FieldInformation>();
            if (fieldInformation != null)
            {
                if (fieldInformation.UnitType == CW_UnitType.Undefined)
                {
                    // Used only when the map's values are sub-entities; the Guid names the value
                    // type's schema.
                    builder.AddMapField(property.Name, keyType, valueType).SetSubSchemaGUID(guid).SetDocumentation(fieldInformation.Documentation);
                    return;
                }

                // The same name-based UnitType parse applies here, and it throws ArgumentException
                // when the name is unknown to Revit.
                var unitType = (UnitType)Enum.Parse(typeof(UnitType), fieldInformation.UnitType.ToString());
                builder.AddMapField(property.Name, keyType, valueType).SetSubSchemaGUID(guid).SetDocumentation(fieldInformation.Documentation).SetUnitType(unitType);
            }
        }
    }
}
