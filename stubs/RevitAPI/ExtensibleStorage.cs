// Revit API stand-in (see RevitAPI.cs): extensible storage. Schemas live for the session (as in Revit);
// entities hold typed field values and are stored on elements with Element.SetEntity.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace Autodesk.Revit.DB.ExtensibleStorage
{
    public enum ContainerType { Simple, Array, Map }

    public class Field
    {
        internal Field(string name, ContainerType containerType, Type keyType, Type valueType)
        {
            FieldName = name; ContainerType = containerType; KeyType = keyType; ValueType = valueType;
        }

        public string FieldName { get; }
        public ContainerType ContainerType { get; }
        public Type KeyType { get; }
        public Type ValueType { get; }
        public string Documentation { get; internal set; }
        public Guid SubSchemaGUID { get; internal set; }
        public UnitType UnitType { get; internal set; } = UnitType.UT_Undefined;

        /// <summary>The C# type Get and Set take for this field.</summary>
        internal Type AccessType =>
            ContainerType == ContainerType.Simple ? ValueType
            : ContainerType == ContainerType.Array ? typeof(IList<>).MakeGenericType(ValueType)
            : typeof(IDictionary<,>).MakeGenericType(KeyType, ValueType);
    }

    public class FieldBuilder
    {
        private readonly Field m_field;
        internal FieldBuilder(Field field) { m_field = field; }
        public FieldBuilder SetDocumentation(string documentation) { m_field.Documentation = documentation; return this; }
        public FieldBuilder SetSubSchemaGUID(Guid guid) { m_field.SubSchemaGUID = guid; return this; }
        public FieldBuilder SetUnitType(UnitType unitType) { m_field.UnitType = unitType; return this; }
    }

    public class SchemaBuilder
    {
        private static readonly Type[] ValueTypes =
            { typeof(bool), typeof(byte), typeof(short), typeof(int), typeof(float), typeof(double), typeof(ElementId), typeof(Guid), typeof(string), typeof(XYZ), typeof(UV), typeof(Entity) };
        private static readonly Type[] KeyTypes = { typeof(bool), typeof(byte), typeof(short), typeof(int), typeof(ElementId), typeof(Guid), typeof(string) };

        private readonly Guid m_guid;
        private readonly List<Field> m_fields = new List<Field>();
        private string m_name, m_vendor, m_documentation;

        public SchemaBuilder(Guid guid) { m_guid = guid; }

        public SchemaBuilder SetSchemaName(string name) { m_name = name; return this; }
        public SchemaBuilder SetVendorId(string vendorId) { m_vendor = vendorId; return this; }
        public SchemaBuilder SetDocumentation(string documentation) { m_documentation = documentation; return this; }

        public FieldBuilder AddSimpleField(string fieldName, Type fieldType) => Add(new Field(fieldName, ContainerType.Simple, null, Check(fieldType, ValueTypes)));
        public FieldBuilder AddArrayField(string fieldName, Type fieldType) => Add(new Field(fieldName, ContainerType.Array, null, Check(fieldType, ValueTypes)));
        public FieldBuilder AddMapField(string fieldName, Type keyType, Type valueType) =>
            Add(new Field(fieldName, ContainerType.Map, Check(keyType, KeyTypes), Check(valueType, ValueTypes)));

        private static Type Check(Type type, Type[] allowed)
        {
            if (!allowed.Contains(type)) throw new Exceptions.ArgumentException("The type " + type + " cannot be stored in a field.");
            return type;
        }

        private FieldBuilder Add(Field field)
        {
            if (m_fields.Any(f => f.FieldName == field.FieldName)) throw new Exceptions.ArgumentException("The field " + field.FieldName + " exists.");
            m_fields.Add(field);
            return new FieldBuilder(field);
        }

        public Schema Finish()
        {
            if (string.IsNullOrEmpty(m_name)) throw new Exceptions.InvalidOperationException("The schema has no name.");
            return Schema.Register(new Schema(m_guid, m_name, m_vendor, m_documentation, m_fields));
        }
    }

    public class Schema
    {
        private static readonly Dictionary<Guid, Schema> Schemas = new Dictionary<Guid, Schema>();
        private readonly List<Field> m_fields;

        internal Schema(Guid guid, string name, string vendor, string documentation, IEnumerable<Field> fields)
        {
            GUID = guid; SchemaName = name; VendorId = vendor; Documentation = documentation; m_fields = fields.ToList();
        }

        public Guid GUID { get; }
        public string SchemaName { get; }
        public string VendorId { get; }
        public string Documentation { get; }
        public IList<Field> ListFields() => m_fields.ToList();
        public Field GetField(string name) => m_fields.FirstOrDefault(f => f.FieldName == name);

        internal static Schema Register(Schema schema)
        {
            lock (Schemas)
            {
                if (Schemas.ContainsKey(schema.GUID)) throw new Exceptions.InvalidOperationException("A schema with GUID " + schema.GUID + " exists.");
                Schemas.Add(schema.GUID, schema);
            }
            return schema;
        }

        public static Schema Lookup(Guid guid)
        {
            lock (Schemas) return Schemas.TryGetValue(guid, out var schema) ? schema : null;
        }

        public static IList<Schema> ListSchemas()
        {
            lock (Schemas) return Schemas.Values.ToList();
        }

        /// <summary>Forgets the schema; entities of it read back as empty from then on.</summary>
        public static void EraseSchemaAndAllEntities(Schema schema, bool overrideWriteAccessWithUserPermission)
        {
            lock (Schemas) Schemas.Remove(schema.GUID);
        }
    }

    public class Entity
    {
        private readonly Dictionary<string, object> m_values = new Dictionary<string, object>();

        /// <summary>An invalid entity (what GetEntity gives when none is stored): SchemaGUID is empty.</summary>
        public Entity() { }

        public Entity(Schema schema) { Schema = schema ?? throw new Exceptions.ArgumentException("The schema is null."); }

        public Entity(Guid guid) : this(Schema.Lookup(guid)) { }

        public Schema Schema { get; }
        public Guid SchemaGUID => Schema?.GUID ?? Guid.Empty;
        public bool IsValid() => Schema != null;

        internal Entity Copy()
        {
            var copy = new Entity(Schema);
            foreach (var pair in m_values) copy.m_values[pair.Key] = pair.Value;
            return copy;
        }

        private Field FieldFor<T>(string name)
        {
            if (Schema == null) throw new Exceptions.InvalidOperationException("The entity is not valid.");
            var field = Schema.GetField(name) ?? throw new Exceptions.ArgumentException("The schema " + Schema.SchemaName + " has no field " + name + ".");
            if (field.AccessType != typeof(T))
                throw new Exceptions.ArgumentException("The field " + name + " holds " + field.AccessType.Name + ", not " + typeof(T).Name + ".");
            return field;
        }

        public T Get<T>(string fieldName) => Get<T>(fieldName, DisplayUnitType.DUT_UNDEFINED);

        public T Get<T>(string fieldName, DisplayUnitType unitType)
        {
            var field = FieldFor<T>(fieldName);
            if (m_values.TryGetValue(fieldName, out var stored))
                return (T)Convert(field, stored, unitType, false);
            switch (field.ContainerType)
            {
                case ContainerType.Array: return (T)Activator.CreateInstance(typeof(List<>).MakeGenericType(field.ValueType));
                case ContainerType.Map: return (T)Activator.CreateInstance(typeof(Dictionary<,>).MakeGenericType(field.KeyType, field.ValueType));
            }
            return field.ValueType == typeof(Entity) ? (T)(object)new Entity() : default(T);
        }

        public void Set<T>(string fieldName, T value) => Set(fieldName, value, DisplayUnitType.DUT_UNDEFINED);

        public void Set<T>(string fieldName, T value, DisplayUnitType unitType)
        {
            var field = FieldFor<T>(fieldName);
            if (value == null) throw new Exceptions.ArgumentException("The value of " + fieldName + " is null.");
            if (field.ValueType == typeof(Entity) && field.SubSchemaGUID != Guid.Empty)
            {
                IEnumerable<Entity> entities = value is Entity e ? new[] { e }
                    : value is IEnumerable<Entity> list ? list
                    : ((IEnumerable)value).Cast<object>().Select(o => (Entity)o.GetType().GetProperty("Value").GetValue(o));
                if (entities.Any(x => x.SchemaGUID != field.SubSchemaGUID))
                    throw new Exceptions.ArgumentException("The field " + fieldName + " holds entities of schema " + field.SubSchemaGUID + ".");
            }
            m_values[fieldName] = Convert(field, value, unitType, true);
        }

        /// <summary>Copies containers, and converts lengths of UT_Length fields between the display unit and feet.</summary>
        private static object Convert(Field field, object value, DisplayUnitType unitType, bool toInternal)
        {
            var factor = field.UnitType == UnitType.UT_Length ? LengthFactor(unitType) : 1.0;
            if (!toInternal) factor = 1 / factor;
            object One(object v)
            {
                switch (v)
                {
                    case double d: return d * factor;
                    case float f: return (float)(f * factor);
                    case XYZ p: return p * factor;
                    case UV uv: return new UV(uv.U * factor, uv.V * factor);
                    case Entity e: return e.Copy();
                    default: return v;
                }
            }
            switch (field.ContainerType)
            {
                case ContainerType.Array:
                    var list = (IList)Activator.CreateInstance(typeof(List<>).MakeGenericType(field.ValueType));
                    foreach (var item in (IEnumerable)value) list.Add(One(item));
                    return list;
                case ContainerType.Map:
                    var map = (IDictionary)Activator.CreateInstance(typeof(Dictionary<,>).MakeGenericType(field.KeyType, field.ValueType));
                    foreach (DictionaryEntry item in (IDictionary)value) map.Add(item.Key, One(item.Value));
                    return map;
                default:
                    return One(value);
            }
        }

        private static double LengthFactor(DisplayUnitType unitType)
        {
            switch (unitType)
            {
                case DisplayUnitType.DUT_METERS: return 1 / 0.3048;
                case DisplayUnitType.DUT_CENTIMETERS: return 1 / 30.48;
                case DisplayUnitType.DUT_MILLIMETERS: return 1 / 304.8;
                case DisplayUnitType.DUT_DECIMAL_INCHES: return 1 / 12.0;
                default: return 1.0;
            }
        }
    }
}
