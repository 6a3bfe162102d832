/*
 * Fills a dictionary-typed property of an object by reflection, reading a map field from a Revit
 * extensible-storage Entity. Read takes the key and value types from the property's first two
 * generic arguments and passes them to SingleValue. SingleValue picks a branch by key type, then
 * by value type. Each branch reads the field named after the property, in the caller's display
 * unit. It then either assigns the result as it is or first rebuilds it, turning ElementId into
 * CW_ElementId, UV into Point, XYZ into Vector3D and stored ints into enum values. Calls share no
 * state, and a key and value pair that no branch matches leaves the property as it was.
 */
namespace RevitInteractionLibrary.ExtensibleStorage
{
    using System;
    using System.Collections;
    using System.Collections.Generic;
    using System.Reflection;
    using System.Windows;
    using System.Windows.Media.Media3D;
    using Autodesk.Revit.DB;
    using Autodesk.Revit.DB.ExtensibleStorage;
    using Point = System.Windows.Point;
    using RevitInteractionContracts.Models;
    /// <summary>
    /// Holds only static methods and no fields, so each call is independent and the class is never
    /// instantiated by the code here.
    /// </summary>
    public class DictionaryReader
    {
        /// <summary>
        /// Entry point for one property: objectToSet is the instance whose property is written,
        /// entity supplies the stored map, and displayUnitType is forwarded to every Entity.Get
        /// call so unit-bearing values come back in that unit.
        /// </summary>
        public static void Read(object objectToSet, Entity entity, PropertyInfo property,DisplayUnitType displayUnitType)
        {
            // The property type must be a generic type with at least two generic arguments, such
            // as Dictionary<K,V> or IDictionary<K,V>; with fewer, indexing the argument array
            // throws IndexOutOfRangeException.
            var propertyType = property.PropertyType;
            // Argument 0 is taken as the key type; for Dictionary<Guid,string> this gives
            // typeof(Guid).
            var keyType = propertyType.GetGenericArguments()[0];
            // Argument 1 is taken as the value type; for Dictionary<Guid,string> this gives
            // typeof(string).
            var valueType = propertyType.GetGenericArguments()[1];
            // All reading and assignment happens in SingleValue; Read only resolves the two types.
            SingleValue(objectToSet,entity,property,keyType,valueType,displayUnitType);
        }
        /// <summary>
        /// Dispatches first on keyType and then on valueType, so each supported pair has exactly
        /// one branch. A branch reads the map through entity.Get with property.Name as the field
        /// name, converts key or value where the CLR type differs from the stored Revit type, and
        /// calls property.SetValue. If keyType or valueType matches no check, for example a double
        /// key, the method returns without touching the property.
        /// </summary>
        private static void SingleValue(object objectToSet,Entity entity, PropertyInfo property,Type keyType,Type valueType,DisplayUnitType displayUnitType)
        {
            // Bool keys are stored and exposed as bool, so only the value side ever needs
            // conversion in this group.
            if (keyType == typeof(bool))
            {
                // Bool, byte, double, float, Guid, int, short and string values are stored as
                // their own CLR type, so these branches skip conversion.
                if (valueType == typeof(bool))
                {
                    // The schema field must carry exactly the property's name; property "Flags"
                    // reads field "Flags".
                    IDictionary<bool,bool> values = entity.Get<IDictionary<bool,bool>>(property.Name,displayUnitType);
                    // The object returned by Entity.Get is assigned as-is, so the property's
                    // declared type must accept that object; PropertyInfo.SetValue throws
                    // ArgumentException when it cannot be assigned.
                    property.SetValue(objectToSet,values);
                    return;
                }
                if (valueType == typeof(byte))
                {
                    IDictionary<bool, byte> values = entity.Get<IDictionary<bool, byte>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(double))
                {
                    IDictionary<bool, double> values = entity.Get<IDictionary<bool, double>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // CW_ElementId values are stored as Revit ElementId and must be rebuilt one entry
                // at a time before assignment.
                if(valueType == typeof(CW_ElementId))
                {
                    IDictionary<bool, ElementId> values = entity.Get<IDictionary<bool, ElementId>>(property.Name, displayUnitType);
                    // A new Dictionary is built here, so the property must accept a
                    // Dictionary<bool, CW_ElementId>.
                    Dictionary<bool, CW_ElementId> ids = new Dictionary<bool, CW_ElementId>();
                    foreach (var val in values)
                    {
                        // Only the integer value crosses over: a stored ElementId whose
                        // IntegerValue is 12345 becomes new CW_ElementId(12345) under the same
                        // key.
                        ids.Add(val.Key,new CW_ElementId(val.Value.IntegerValue));
                    }
                    property.SetValue(objectToSet, ids);
                    return;
                }
                // Enum values are stored as int, so the map is read with int values and each one
                // is converted to valueType.
                if (valueType.IsEnum)
                {
                    IDictionary<bool, int> values = entity.Get<IDictionary<bool, int>>(property.Name, displayUnitType);
                    // The result dictionary is created from the property's own type, so that type
                    // must be a concrete class with a public parameterless constructor that
                    // implements the non-generic IDictionary, such as Dictionary<bool, MyEnum>; an
                    // interface type makes Activator.CreateInstance throw.
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        // Enum.ToObject maps the stored number to the enum with that underlying
                        // value; a stored 2 becomes the member whose value is 2, or an unnamed
                        // enum value 2 if no member has it.
                        enums.Add(val.Key,Enum.ToObject(valueType,val.Value));
                    }
                    property.SetValue(objectToSet, enums);
                    return;

                }
                // Float values pass straight through like the other primitive value types.
                if (valueType == typeof(float))
                {
                    IDictionary<bool, float> values = entity.Get<IDictionary<bool, float>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // Guid values need no conversion and are assigned directly.
                if (valueType == typeof(Guid))
                {
                    IDictionary<bool, Guid> values = entity.Get<IDictionary<bool, Guid>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // A plain int value type is not an enum, so this branch and the enum branch above
                // never both match even though both read a map with int values.
                if (valueType == typeof(int))
                {
                    IDictionary<bool, int> values = entity.Get<IDictionary<bool, int>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(short))
                {
                    IDictionary<bool, short> values = entity.Get<IDictionary<bool, short>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // String values are assigned directly; the map content is whatever Entity.Get
                // returns for the field.
                if (valueType == typeof(string))
                {
                    IDictionary<bool, string> values = entity.Get<IDictionary<bool, string>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // Point values are stored as Revit UV and are rebuilt into WPF Points.
                if (valueType == typeof(Point))
                {
                    IDictionary<bool, UV> values = entity.Get<IDictionary<bool, UV>>(property.Name, displayUnitType);
                    Dictionary<bool,Point> points = new Dictionary<bool, Point>();
                    foreach (var val in values)
                    {

                        // U becomes X and V becomes Y: a stored UV(1.5, 2.0) becomes Point(1.5,
                        // 2.0).
                        points.Add(val.Key, new Point(val.Value.U, val.Value.V));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                // Vector3D values are stored as Revit XYZ; the local is named points but holds
                // vectors.
                if (valueType == typeof(Vector3D))
                {
                    IDictionary<bool, XYZ> values = entity.Get<IDictionary<bool, XYZ>>(property.Name, displayUnitType);
                    Dictionary<bool, Vector3D> points = new Dictionary<bool, Vector3D>();
                    foreach (var val in values)
                    {

                        // Each coordinate is copied in order: XYZ(1, 0, 3) becomes Vector3D(1, 0,
                        // 3).
                        points.Add(val.Key, new Vector3D(val.Value.X,val.Value.Y,val.Value.Z));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
            }
            else if (keyType == typeof(byte))
            {
                // Byte keys follow the same value dispatch as bool keys, with the stored key type
                // equal to the CLR key type, so only values are converted.
                if (valueType == typeof(bool))
                {
                    IDictionary<byte, bool> values = entity.Get<IDictionary<byte, bool>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(byte))
                {
                    IDictionary<byte, byte> values = entity.Get<IDictionary<byte, byte>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(double))
                {
                    IDictionary<byte, double> values = entity.Get<IDictionary<byte, double>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // As with bool keys, stored ElementId values are copied into a new
                // Dictionary<byte, CW_ElementId>, and that dictionary is what the property
                // receives.
                if (valueType == typeof(CW_ElementId))
                {
                    IDictionary<byte, ElementId> values = entity.Get<IDictionary<byte, ElementId>>(property.Name, displayUnitType);
                    Dictionary<byte, CW_ElementId> ids = new Dictionary<byte, CW_ElementId>();
                    foreach (var val in values)
                    {
                        // Keys come straight from the source map, which already has unique keys,
                        // so Add cannot see a duplicate here.
                        ids.Add(val.Key, new CW_ElementId(val.Value.IntegerValue));
                    }
                    property.SetValue(objectToSet, ids);
                    return;
                }
                // Enum values again require a concrete property type with a parameterless
                // constructor, because the dictionary is created with Activator.
                if (valueType.IsEnum)
                {
                    IDictionary<byte, int> values = entity.Get<IDictionary<byte, int>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        // The non-generic IDictionary.Add boxes the byte key and the enum value;
                        // the concrete dictionary throws ArgumentException if either does not
                        // match its generic arguments.
                        enums.Add(val.Key, Enum.ToObject(valueType, val.Value));
                    }
                    property.SetValue(objectToSet, enums);
                    return;

                }
                if (valueType == typeof(float))
                {
                    IDictionary<byte, float> values = entity.Get<IDictionary<byte, float>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(Guid))
                {
                    IDictionary<byte, Guid> values = entity.Get<IDictionary<byte, Guid>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(int))
                {
                    IDictionary<byte, int> values = entity.Get<IDictionary<byte, int>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(short))
                {
                    IDictionary<byte, short> values = entity.Get<IDictionary<byte, short>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(string))
                {
                    IDictionary<byte, string> values = entity.Get<IDictionary<byte, string>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // UV to Point conversion, the same as in the bool-key group.
                if (valueType == typeof(Point))
                {
                    IDictionary<byte, UV> values = entity.Get<IDictionary<byte, UV>>(property.Name, displayUnitType);
                    Dictionary<byte, Point> points = new Dictionary<byte, Point>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Point(val.Value.U, val.Value.V));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                // XYZ to Vector3D conversion, the same as in the bool-key group.
                if (valueType == typeof(Vector3D))
                {
                    IDictionary<byte, XYZ> values = entity.Get<IDictionary<byte, XYZ>>(property.Name, displayUnitType);
                    Dictionary<byte, Vector3D> points = new Dictionary<byte, Vector3D>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Vector3D(val.Value.X, val.Value.Y, val.Value.Z));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
            }
            else if (keyType == typeof(CW_ElementId))
            {
                // CW_ElementId keys are stored as ElementId, so every branch in this group
                // rebuilds the dictionary, even for values that need no conversion.
                if (valueType == typeof(bool))
                {
                    // The map is read with ElementId keys; the CLR-side key type never appears in
                    // the Entity.Get call.
                    IDictionary<ElementId, bool> values = entity.Get<IDictionary<ElementId, bool>>(property.Name, displayUnitType);
                    // The property must accept a Dictionary<CW_ElementId, bool>, since that is the
                    // object assigned below.
                    IDictionary<CW_ElementId,bool> points = new Dictionary<CW_ElementId, bool>();
                    foreach (var val in values)
                    {
                        // Each key is rebuilt from its IntegerValue: key ElementId 42 becomes new
                        // CW_ElementId(42). Dictionary.Add throws ArgumentException if two rebuilt
                        // keys compare equal under CW_ElementId's equality.
                        points.Add(new CW_ElementId(val.Key.IntegerValue),val.Value);
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                if (valueType == typeof(byte))
                {
                    IDictionary<ElementId, byte> values = entity.Get<IDictionary<ElementId, byte>>(property.Name, displayUnitType);
                    IDictionary<CW_ElementId, byte> points = new Dictionary<CW_ElementId, byte>();
                    foreach (var val in values)
                    {
                        points.Add(new CW_ElementId(val.Key.IntegerValue), val.Value);
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                if (valueType == typeof(double))
                {
                    IDictionary<ElementId, double> values = entity.Get<IDictionary<ElementId, double>>(property.Name, displayUnitType);
                    IDictionary<CW_ElementId, double> points = new Dictionary<CW_ElementId, double>();
                    foreach (var val in values)
                    {
                        points.Add(new CW_ElementId(val.Key.IntegerValue), val.Value);
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                // Both sides are ElementId in storage, so key and value are each rebuilt from
                // their IntegerValue.
                if (valueType == typeof(CW_ElementId))
                {
                    IDictionary<ElementId, ElementId> values = entity.Get<IDictionary<ElementId, ElementId>>(property.Name, displayUnitType);
                    Dictionary<CW_ElementId, CW_ElementId> ids = new Dictionary<CW_ElementId, CW_ElementId>();
                    foreach (var val in values)
                    {
                        // Stored pair (ElementId 7, ElementId 9) becomes (CW_ElementId(7),
                        // CW_ElementId(9)).
                        ids.Add(new CW_ElementId(val.Key.IntegerValue), new CW_ElementId(val.Value.IntegerValue));
                    }
                    property.SetValue(objectToSet, ids);
                    return;
                }
                // Enum values with ElementId keys convert on both sides, the key through
                // IntegerValue and the value through Enum.ToObject.
                if (valueType.IsEnum)
                {
                    IDictionary<ElementId, int> values = entity.Get<IDictionary<ElementId, int>>(property.Name, displayUnitType);
                    // Created from the property type, so the same rule holds: it must be a
                    // concrete IDictionary with a parameterless constructor.
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        // Stored (ElementId 5, int 1) becomes (CW_ElementId(5), enum value 1).
                        enums.Add(new CW_ElementId(val.Key.IntegerValue), Enum.ToObject(valueType, val.Value));
                    }
                    property.SetValue(objectToSet, enums);
                    return;

                }
                // Float values pass through unchanged; only the keys are rebuilt.
                if (valueType == typeof(float))
                {
                    IDictionary<ElementId, float> values = entity.Get<IDictionary<ElementId, float>>(property.Name, displayUnitType);
                    IDictionary<CW_ElementId, float> points = new Dictionary<CW_ElementId, float>();
                    foreach (var val in values)
                    {
                        points.Add(new CW_ElementId(val.Key.IntegerValue), val.Value);
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                if (valueType == typeof(Guid))
                {
                    IDictionary<ElementId, Guid> values = entity.Get<IDictionary<ElementId, Guid>>(property.Name, displayUnitType);
                    IDictionary<CW_ElementId, Guid> points = new Dictionary<CW_ElementId, Guid>();
                    foreach (var val in values)
                    {
                        points.Add(new CW_ElementId(val.Key.IntegerValue), val.Value);
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                if (valueType == typeof(int))
                {
                    IDictionary<ElementId, int> values = entity.Get<IDictionary<ElementId, int>>(property.Name, displayUnitType);
                    IDictionary<CW_ElementId, int> points = new Dictionary<CW_ElementId, int>();
                    foreach (var val in values)
                    {
                        points.Add(new CW_ElementId(val.Key.IntegerValue), val.Value);
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                // Short values pass through unchanged while keys are rebuilt.
                if (valueType == typeof(short))
                {
                    IDictionary<ElementId, short> values = entity.Get<IDictionary<ElementId, short>>(property.Name, displayUnitType);
                    IDictionary<CW_ElementId, short> points = new Dictionary<CW_ElementId, short>();
                    foreach (var val in values)
                    {
                        points.Add(new CW_ElementId(val.Key.IntegerValue), val.Value);
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                if (valueType == typeof(string))
                {
                    IDictionary<ElementId, string> values = entity.Get<IDictionary<ElementId, string>>(property.Name, displayUnitType);
                    IDictionary<CW_ElementId, string> points = new Dictionary<CW_ElementId, string>();
                    foreach (var val in values)
                    {
                        points.Add(new CW_ElementId(val.Key.IntegerValue), val.Value);
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                // Point values with ElementId keys need conversion on both sides.
                if (valueType == typeof(Point))
                {
                    IDictionary<ElementId, UV> values = entity.Get<IDictionary<ElementId, UV>>(property.Name, displayUnitType);
                    Dictionary<CW_ElementId, Point> points = new Dictionary<CW_ElementId, Point>();
                    foreach (var val in values)
                    {

                        // Stored (ElementId 3, UV(0.5, 1)) becomes (CW_ElementId(3), Point(0.5,
                        // 1)).
                        points.Add(new CW_ElementId(val.Key.IntegerValue), new Point(val.Value.U, val.Value.V));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                // Vector3D values with ElementId keys, converted on both sides.
                if (valueType == typeof(Vector3D))
                {
                    IDictionary<ElementId, XYZ> values = entity.Get<IDictionary<ElementId, XYZ>>(property.Name, displayUnitType);
                    Dictionary<CW_ElementId, Vector3D> points = new Dictionary<CW_ElementId, Vector3D>();
                    foreach (var val in values)
                    {

                        // Stored (ElementId 3, XYZ(1, 2, 3)) becomes (CW_ElementId(3), Vector3D(1,
                        // 2, 3)).
                        points.Add(new CW_ElementId(val.Key.IntegerValue), new Vector3D(val.Value.X, val.Value.Y, val.Value.Z));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
            }
            else if (keyType.IsEnum)
            {
                // Enum keys are stored as int, so every branch here reads a map with int keys and
                // rebuilds it into a dictionary created from the property type.
                if (valueType == typeof(bool))
                {
                    // The stored key type is int whatever the enum's underlying type is.
                    IDictionary<int, bool> values = entity.Get<IDictionary<int, bool>>(property.Name, displayUnitType);
                    // Because the key type is only known at run time, the result is built through
                    // the non-generic IDictionary of an instance of the property's own type.
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        // Stored key 3 becomes the enum value whose underlying number is 3;
                        // distinct ints give distinct enum values, so Add sees no duplicate keys.
                        enums.Add(Enum.ToObject(keyType, val.Key),val.Value);
                    }
                    // No return follows; the later checks test for enum, float, Guid, int, short,
                    // string, Point and Vector3D, which a bool value type never matches, so
                    // control runs to the method's end.
                    property.SetValue(objectToSet, enums);
                }
                else if (valueType == typeof(byte))
                {
                    // Byte values with enum keys; like the bool branch, this ends by falling
                    // through the remaining checks.
                    IDictionary<int, byte> values = entity.Get<IDictionary<int, byte>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(Enum.ToObject(keyType, val.Key), val.Value);
                    }
                    property.SetValue(objectToSet, enums);
                }
                else if (valueType == typeof(double))
                {
                    // Double values with enum keys; only the key is converted.
                    IDictionary<int, double> values = entity.Get<IDictionary<int, double>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(Enum.ToObject(keyType, val.Key), val.Value);
                    }
                    property.SetValue(objectToSet, enums);
                }
                else if (valueType == typeof(CW_ElementId))
                {
                    // ElementId values with enum keys; both key and value are converted.
                    IDictionary<int, ElementId> values = entity.Get<IDictionary<int, ElementId>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        // Stored (int 2, ElementId 77) becomes (enum value 2, CW_ElementId(77)).
                        enums.Add(Enum.ToObject(keyType, val.Key), new CW_ElementId(val.Value.IntegerValue));
                    }
                    property.SetValue(objectToSet, enums);
                }
                // This check starts a separate if chain, but the value types tested above are not
                // enums, so at most one branch in this group runs.
                if (valueType.IsEnum)
                {
                    // Enum keys and enum values are both stored as int, so the map is read as int
                    // to int.
                    IDictionary<int, int> values = entity.Get<IDictionary<int, int>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        // Each side is converted with its own enum type: stored (1, 4) becomes
                        // (keyType value 1, valueType value 4).
                        enums.Add(Enum.ToObject(keyType, val.Key), Enum.ToObject(valueType,val.Value));
                    }
                    property.SetValue(objectToSet, enums);
                    return;

                }
                // From here the enum-key branches return explicitly after assignment.
                if (valueType == typeof(float))
                {
                    IDictionary<int, float> values = entity.Get<IDictionary<int, float>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(Enum.ToObject(keyType, val.Key), val.Value);
                    }
                    property.SetValue(objectToSet, enums);
                    return;
                }
                if (valueType == typeof(Guid))
                {
                    IDictionary<int, Guid> values = entity.Get<IDictionary<int, Guid>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(Enum.ToObject(keyType, val.Key), val.Value);
                    }
                    property.SetValue(objectToSet, enums);
                    return;
                }
                if (valueType == typeof(int))
                {
                    IDictionary<int, int> values = entity.Get<IDictionary<int, int>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(Enum.ToObject(keyType, val.Key), val.Value);
                    }
                    property.SetValue(objectToSet, enums);
                    return;
                }
                if (valueType == typeof(short))
                {
                    IDictionary<int, short> values = entity.Get<IDictionary<int, short>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(Enum.ToObject(keyType, val.Key), val.Value);
                    }
                    property.SetValue(objectToSet, enums);
                    return;
                }
                if (valueType == typeof(string))
                {
                    IDictionary<int, string> values = entity.Get<IDictionary<int, string>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(Enum.ToObject(keyType, val.Key), val.Value);
                    }
                    property.SetValue(objectToSet, enums);
                    return;
                }
                // UV values with enum keys become Points, and the key is converted with
                // Enum.ToObject.
                if (valueType == typeof(Point))
                {
                    IDictionary<int, UV> values = entity.Get<IDictionary<int, UV>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {

                        // Stored (int 0, UV(2, 3)) becomes (enum value 0, Point(2, 3)).
                        enums.Add(Enum.ToObject(keyType, val.Key), new Point(val.Value.U, val.Value.V));
                    }
                    property.SetValue(objectToSet, enums);
                    return;
                }
                // XYZ values with enum keys become Vector3D values.
                if (valueType == typeof(Vector3D))
                {
                    IDictionary<int, XYZ> values = entity.Get<IDictionary<int, XYZ>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {

                        enums.Add(Enum.ToObject(keyType, val.Key), new Vector3D(val.Value.X, val.Value.Y, val.Value.Z));
                    }
                    property.SetValue(objectToSet, enums);
                    return;
                }
            }
            else if (keyType ==typeof(Guid))
            {
                // Guid keys are stored as Guid, so most branches in this group assign the map
                // directly.
                if (valueType == typeof(bool))
                {
                    IDictionary<Guid,bool> values = entity.Get<IDictionary<Guid, bool>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(byte))
                {
                    IDictionary<Guid, byte> values = entity.Get<IDictionary<Guid, byte>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(double))
                {
                    IDictionary<Guid, double> values = entity.Get<IDictionary<Guid, double>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // ElementId values under Guid keys are rebuilt into a new Dictionary<Guid,
                // CW_ElementId>.
                if (valueType == typeof(CW_ElementId))
                {
                    IDictionary<Guid, ElementId> values = entity.Get<IDictionary<Guid, ElementId>>(property.Name, displayUnitType);
                    Dictionary<Guid, CW_ElementId> ids = new Dictionary<Guid, CW_ElementId>();
                    foreach (var val in values)
                    {
                        ids.Add(val.Key, new CW_ElementId(val.Value.IntegerValue));
                    }
                    property.SetValue(objectToSet, ids);
                    return;
                }
                // Enum values under Guid keys are read as int and converted through a dictionary
                // instance of the property's type.
                if (valueType.IsEnum)
                {
                    IDictionary<Guid, int> values = entity.Get<IDictionary<Guid, int>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(val.Key, Enum.ToObject(valueType, val.Value));
                    }
                    property.SetValue(objectToSet, enums);
                    return;

                }
                if (valueType == typeof(float))
                {
                    IDictionary<Guid, float> values = entity.Get<IDictionary<Guid, float>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(Guid))
                {
                    IDictionary<Guid, Guid> values = entity.Get<IDictionary<Guid, Guid>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(int))
                {
                    IDictionary<Guid, int> values = entity.Get<IDictionary<Guid, int>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(short))
                {
                    IDictionary<Guid, short> values = entity.Get<IDictionary<Guid, short>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(string))
                {
                    IDictionary<Guid, string> values = entity.Get<IDictionary<Guid, string>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // UV values under Guid keys are rebuilt as Points; the Guid keys are copied
                // unchanged.
                if (valueType == typeof(Point))
                {
                    IDictionary<Guid, UV> values = entity.Get<IDictionary<Guid, UV>>(property.Name, displayUnitType);
                    Dictionary<Guid, Point> points = new Dictionary<Guid, Point>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Point(val.Value.U, val.Value.V));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                if (valueType == typeof(Vector3D))
                {
                    IDictionary<Guid, XYZ> values = entity.Get<IDictionary<Guid, XYZ>>(property.Name, displayUnitType);
                    Dictionary<Guid, Vector3D> points = new Dictionary<Guid, Vector3D>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Vector3D(val.Value.X, val.Value.Y, val.Value.Z));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
            }
            else if (keyType == typeof(int))
            {
                // Int keys need no conversion; note that enum keys are checked before this group
                // and read the same stored int keys.
                if (valueType == typeof(bool))
                {
                    IDictionary<int, bool> values = entity.Get<IDictionary<int, bool>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(byte))
                {
                    IDictionary<int, byte> values = entity.Get<IDictionary<int, byte>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(double))
                {
                    IDictionary<int, double> values = entity.Get<IDictionary<int, double>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(CW_ElementId))
                {
                    IDictionary<int, ElementId> values = entity.Get<IDictionary<int, ElementId>>(property.Name, displayUnitType);
                    Dictionary<int, CW_ElementId> ids = new Dictionary<int, CW_ElementId>();
                    foreach (var val in values)
                    {
                        ids.Add(val.Key, new CW_ElementId(val.Value.IntegerValue));
                    }
                    property.SetValue(objectToSet, ids);
                    return;
                }
                // An int-keyed map with enum values is read as int to int, the same stored shape
                // as the int-to-int branch below; only the property's value type decides which
                // branch runs.
                if (valueType.IsEnum)
                {
                    // Stored (10, 2) becomes (10, enum value 2) in a dictionary created from the
                    // property type.
                    IDictionary<int, int> values = entity.Get<IDictionary<int, int>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(val.Key, Enum.ToObject(valueType, val.Value));
                    }
                    property.SetValue(objectToSet, enums);
                    return;

                }
                if (valueType == typeof(float))
                {
                    IDictionary<int, float> values = entity.Get<IDictionary<int, float>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(Guid))
                {
                    IDictionary<int, Guid> values = entity.Get<IDictionary<int, Guid>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // Plain int values: the stored map is assigned without conversion.
                if (valueType == typeof(int))
                {
                    IDictionary<int, int> values = entity.Get<IDictionary<int, int>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(short))
                {
                    IDictionary<int, short> values = entity.Get<IDictionary<int, short>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(string))
                {
                    IDictionary<int, string> values = entity.Get<IDictionary<int, string>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(Point))
                {
                    // UV values under int keys become Points; keys are copied unchanged.
                    IDictionary<int, UV> values = entity.Get<IDictionary<int, UV>>(property.Name, displayUnitType);
                    Dictionary<int, Point> points = new Dictionary<int, Point>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Point(val.Value.U, val.Value.V));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                if (valueType == typeof(Vector3D))
                {
                    IDictionary<int, XYZ> values = entity.Get<IDictionary<int, XYZ>>(property.Name, displayUnitType);
                    Dictionary<int, Vector3D> points = new Dictionary<int, Vector3D>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Vector3D(val.Value.X, val.Value.Y, val.Value.Z));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
            }
            else if (keyType == typeof(short))
            {
                // Short keys are stored as short; the branches mirror the int-key group.
                if (valueType == typeof(bool))
                {
                    IDictionary<short, bool> values = entity.Get<IDictionary<short, bool>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(byte))
                {
                    IDictionary<short, byte> values = entity.Get<IDictionary<short, byte>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(double))
                {
                    IDictionary<short, double> values = entity.Get<IDictionary<short, double>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // ElementId values under short keys are rebuilt into a new Dictionary<short,
                // CW_ElementId>.
                if (valueType == typeof(CW_ElementId))
                {
                    IDictionary<short, ElementId> values = entity.Get<IDictionary<short, ElementId>>(property.Name, displayUnitType);
                    Dictionary<short, CW_ElementId> ids = new Dictionary<short, CW_ElementId>();
                    foreach (var val in values)
                    {
                        ids.Add(val.Key, new CW_ElementId(val.Value.IntegerValue));
                    }
                    property.SetValue(objectToSet, ids);
                    return;
                }
                // Enum values under short keys are stored as int and converted one by one.
                if (valueType.IsEnum)
                {
                    IDictionary<short, int> values = entity.Get<IDictionary<short, int>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(val.Key, Enum.ToObject(valueType, val.Value));
                    }
                    property.SetValue(objectToSet, enums);
                    return;

                }
                if (valueType == typeof(float))
                {
                    IDictionary<short, float> values = entity.Get<IDictionary<short, float>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(Guid))
                {
                    IDictionary<short, Guid> values = entity.Get<IDictionary<short, Guid>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(int))
                {
                    IDictionary<short, int> values = entity.Get<IDictionary<short, int>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // Short values under short keys pass through unchanged.
                if (valueType == typeof(short))
                {
                    IDictionary<short, short> values = entity.Get<IDictionary<short, short>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(string))
                {
                    IDictionary<short, string> values = entity.Get<IDictionary<short, string>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(Point))
                {
                    IDictionary<short, UV> values = entity.Get<IDictionary<short, UV>>(property.Name, displayUnitType);
                    Dictionary<short, Point> points = new Dictionary<short, Point>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Point(val.Value.U, val.Value.V));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                // XYZ values under short keys become Vector3D values.
                if (valueType == typeof(Vector3D))
                {
                    IDictionary<short, XYZ> values = entity.Get<IDictionary<short, XYZ>>(property.Name, displayUnitType);
                    Dictionary<short, Vector3D> points = new Dictionary<short, Vector3D>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Vector3D(val.Value.X, val.Value.Y, val.Value.Z));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
            }
            else if (keyType == typeof(string))
            {
                // String keys are stored as string; this is the last key group checked, so any
                // other key type reaches the end without a write.
                if (valueType == typeof(bool))
                {
                    IDictionary<string, bool> values = entity.Get<IDictionary<string, bool>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(byte))
                {
                    IDictionary<string, byte> values = entity.Get<IDictionary<string, byte>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(double))
                {
                    IDictionary<string, double> values = entity.Get<IDictionary<string, double>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // ElementId values under string keys are rebuilt; stored ("wall", ElementId 12)
                // becomes ("wall", CW_ElementId(12)).
                if (valueType == typeof(CW_ElementId))
                {
                    IDictionary<string, ElementId> values = entity.Get<IDictionary<string, ElementId>>(property.Name, displayUnitType);
                    Dictionary<string, CW_ElementId> ids = new Dictionary<string, CW_ElementId>();
                    foreach (var val in values)
                    {
                        ids.Add(val.Key, new CW_ElementId(val.Value.IntegerValue));
                    }
                    property.SetValue(objectToSet, ids);
                    return;
                }
                // Enum values under string keys are read as int and converted with Enum.ToObject
                // into a dictionary of the property's type.
                if (valueType.IsEnum)
                {
                    IDictionary<string, int> values = entity.Get<IDictionary<string, int>>(property.Name, displayUnitType);
                    IDictionary enums = (IDictionary)Activator.CreateInstance(property.PropertyType);
                    foreach (var val in values)
                    {
                        enums.Add(val.Key, Enum.ToObject(valueType, val.Value));
                    }
                    property.SetValue(objectToSet, enums);
                    return;

                }
                if (valueType == typeof(float))
                {
                    IDictionary<string, float> values = entity.Get<IDictionary<string, float>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(Guid))
                {
                    IDictionary<string, Guid> values = entity.Get<IDictionary<string, Guid>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(int))
                {
                    IDictionary<string, int> values = entity.Get<IDictionary<string, int>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(short))
                {
                    IDictionary<string, short> values = entity.Get<IDictionary<string, short>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                // String-to-string maps are assigned directly.
                if (valueType == typeof(string))
                {
                    IDictionary<string, string> values = entity.Get<IDictionary<string, string>>(property.Name, displayUnitType);
                    property.SetValue(objectToSet, values);
                    return;
                }
                if (valueType == typeof(Point))
                {
                    IDictionary<string, UV> values = entity.Get<IDictionary<string, UV>>(property.Name, displayUnitType);
                    Dictionary<string, Point> points = new Dictionary<string, Point>();
                    foreach (var val in values)
                    {

                        points.Add(val.Key, new Point(val.Value.U, val.Value.V));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
                // XYZ values under string keys become Vector3D values, the last supported pair.
                if (valueType == typeof(Vector3D))
                {
                    IDictionary<string, XYZ> values = entity.Get<IDictionary<string, XYZ>>(property.Name, displayUnitType);
                    Dictionary<string, Vector3D> points = new Dictionary<string, Vector3D>();
                    foreach (var val in values)
                    {

                        // Stored ("dir", XYZ(0, 0, 1)) becomes ("dir", Vector3D(0, 0, 1)).
                        points.Add(val.Key, new Vector3D(val.Value.X, val.Value.Y, val.Value.Z));
                    }
                    property.SetValue(objectToSet, points);
                    return;
                }
            }
        }

    }
}
