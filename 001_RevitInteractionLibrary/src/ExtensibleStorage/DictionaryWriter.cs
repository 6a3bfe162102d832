/*
 * Copies one dictionary-typed property of an object into a Revit extensible storage entity, under
 * a field named after that property. Write reads the key and value types from the property's
 * declared generic arguments and passes the work to one helper per key type. Each helper reads the
 * property value by reflection and tests it against a fixed list of IDictionary<K,V> shapes. The
 * first shape that matches is passed to Entity.Set, after any values of types Revit storage cannot
 * hold are converted: CW_ElementId becomes ElementId, System.Windows.Point becomes UV, and
 * Vector3D becomes XYZ. Enum keys and enum values are turned into int, and a key or value type
 * outside these lists writes nothing.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Reflection;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using DB = Autodesk.Revit.DB;
using RevitInteractionContracts.Models;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    /// <summary>
    /// Holds no state; every member is static, and each call works only on the entity and object it
    /// is given, so calls share nothing and need no set-up order.
    /// </summary>
    public class DictionaryWriter
    {
        /// <summary>
        /// Entry point for one property. The property must be readable on objectToWrite. The
        /// entity's schema needs a field with the same name as the property, because every helper
        /// passes property.Name to Entity.Set. displayUnitType is handed unchanged to every Set
        /// call and is not interpreted in this class.
        /// </summary>
        public static void Write(object objectToWrite,Entity entity, PropertyInfo property, DisplayUnitType displayUnitType)
        {
            // The declared type of the property, not the runtime type of its value, picks the
            // helper and, for enum keys, the value type used in conversion.
            Type propertyType = property.PropertyType;
            // Indexing [0] and [1] needs a declared type with at least two generic arguments, as
            // Dictionary<K,V> and IDictionary<K,V> have. A property declared as a non-generic type
            // makes this throw IndexOutOfRangeException. For Dictionary<string, double>, keyType
            // is string and valueType is double.
            Type keyType = propertyType.GetGenericArguments()[0];
            Type valueType = propertyType.GetGenericArguments()[1];

            //Keys
            if (keyType == typeof(bool))
            {
                // The key checks are separate ifs, not else-ifs. A type equals at most one of the
                // listed types, and an enum type never equals int or any other primitive, so at
                // most one helper runs per call.
                BoolValues(objectToWrite, entity, property, keyType, valueType, displayUnitType);
            }
            if (keyType == typeof(byte))
            {
                ByteValues(objectToWrite,entity, property, keyType,valueType,displayUnitType);
            }
            // CW_ElementId keys go to the one helper that rebuilds every key, turning each one
            // into a Revit ElementId built from its IntegerValue.
            if (keyType == typeof(CW_ElementId))
            {
                ElementIdValues(objectToWrite, entity, property, keyType, valueType, displayUnitType);
            }
            if (keyType == typeof(Guid))
            {
                GuidValues(objectToWrite, entity, property, keyType, valueType, displayUnitType);
            }
            if (keyType == typeof(int))
            {
                IntValues(objectToWrite, entity, property, keyType, valueType, displayUnitType);
            }
            if (keyType == typeof(short))
            {
                ShortValues(objectToWrite, entity, property, keyType, valueType, displayUnitType);
            }
            if (keyType == typeof(string))
            {
                StringValues(objectToWrite, entity, property, keyType, valueType, displayUnitType);
            }
            // Enum key types are matched with IsEnum instead of equality, so every enum lands here
            // whatever its underlying type. A key type that matches none of these checks, such as
            // long or double, makes Write return without writing anything.
            if (keyType.IsEnum)
            {
                EnumValues(objectToWrite, entity, property, keyType, valueType, displayUnitType);
            }

        }
        /// <summary>
        /// Handles bool keys. The property value is read once and then tested against the value
        /// types in a fixed order. The first match is written and the method returns at once. A
        /// null property value matches no pattern, so nothing is written, and an unlisted value
        /// type such as long is skipped the same way.
        /// </summary>
        private static void BoolValues(object objectToWrite, Entity entity, PropertyInfo property, Type keyType, Type valueType, DisplayUnitType displayUnitType)
        {
            //Key : BOOL
            object value = property.GetValue(objectToWrite);
            if (value is IDictionary<bool, bool> dictionaryBoolBool)
            {
                // The generic argument of Entity.Set is inferred from the pattern variable's
                // static type, here IDictionary<bool, bool>. Revit therefore receives a map with
                // exactly these key and value types, and they must agree with the schema field.
                entity.Set(property.Name, dictionaryBoolBool, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, byte> dictionaryBoolByte)
            {
                entity.Set(property.Name, dictionaryBoolByte, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, double> dictionaryBooldouble)
            {
                entity.Set(property.Name, dictionaryBooldouble, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, CW_ElementId> dictionaryBoolCw_ElementId)
            {
                // CW_ElementId values are copied into a new dictionary because Entity.Set stores
                // Revit's ElementId. Each conversion keeps only IntegerValue, so a value whose
                // IntegerValue is 42 is stored as new ElementId(42). The source dictionary is read
                // and left unchanged.
                IDictionary<bool, ElementId> dictionaryBoolElementId = new Dictionary<bool, ElementId>();
                foreach (var item in dictionaryBoolCw_ElementId)
                {
                    dictionaryBoolElementId.Add(item.Key, new ElementId(item.Value.IntegerValue));
                }
                entity.Set(property.Name, dictionaryBoolElementId, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, float> dictionaryBoolFloat)
            {
                entity.Set(property.Name, dictionaryBoolFloat, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, Guid> dictionaryBoolGuid)
            {
                entity.Set(property.Name, dictionaryBoolGuid, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, int> dictionaryBoolInt)
            {
                entity.Set(property.Name, dictionaryBoolInt, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, short> dictionaryBoolShort)
            {
                entity.Set(property.Name, dictionaryBoolShort, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, string> dictionaryBoolString)
            {
                entity.Set(property.Name, dictionaryBoolString, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, System.Windows.Point> dictionaryBoolPoint)
            {
                // The X and Y of each Point become the U and V of a UV, so Point (3, 4) is stored
                // as UV(3, 4). This method does no unit scaling itself.
                IDictionary<bool, UV> dictionaryBoolUV = new Dictionary<bool, UV>();
                foreach (var item in dictionaryBoolPoint)
                {
                    dictionaryBoolUV.Add(item.Key, new UV(item.Value.X, item.Value.Y));
                }
                entity.Set(property.Name, dictionaryBoolUV, displayUnitType);
                return;
            }
            if (value is IDictionary<bool, System.Windows.Media.Media3D.Vector3D> dictionaryBoolVector)
            {
                // Each Vector3D is copied component by component into an XYZ, so (1, 2, 3) is
                // stored as XYZ(1, 2, 3). The keys are reused unchanged.
                IDictionary<bool, XYZ> dictionaryBoolXYZ = new Dictionary<bool, XYZ>();
                foreach (var item in dictionaryBoolVector)
                {
                    dictionaryBoolXYZ.Add(item.Key, new XYZ(item.Value.X, item.Value.Y, item.Value.Z));
                }
                entity.Set(property.Name, dictionaryBoolXYZ, displayUnitType);
                return;
            }
        }
        /// <summary>
        /// Handles byte keys in the same way as BoolValues. It uses the same order of value types
        /// and the same conversions for CW_ElementId, Point and Vector3D. The first matching shape
        /// is written and the method returns, and null or unlisted value types write nothing.
        /// </summary>
        private static void ByteValues(object objectToWrite,Entity entity, PropertyInfo property, Type keyType,Type valueType, DisplayUnitType displayUnitType)
        {
            //Key : BYTE
            object value = property.GetValue(objectToWrite);
            if (value is IDictionary<byte, bool> dictionaryByebool)
            {
                entity.Set(property.Name, dictionaryByebool, displayUnitType);
                return;
            }
            if (value is IDictionary<byte, byte> dictionaryBybyte)
            {
                entity.Set(property.Name, dictionaryBybyte, displayUnitType);
                return;
            }
            if (value is IDictionary<byte, double> dictionaryByedouble)
            {
                entity.Set(property.Name, dictionaryByedouble, displayUnitType);
                return;
            }
            // Only the values need conversion here, because byte keys can be stored as they are.
            if (value is IDictionary<byte, CW_ElementId> dictionaryByeCw_ElementId)
            {
                IDictionary<byte, ElementId> dictionaryByeElementId = new Dictionary<byte, ElementId>();
                foreach (var item in dictionaryByeCw_ElementId)
                {
                    dictionaryByeElementId.Add(item.Key, new ElementId(item.Value.IntegerValue));
                }
                entity.Set(property.Name, dictionaryByeElementId, displayUnitType);
                return;
            }
            if (value is IDictionary<byte, float> dictionaryByefloat)
            {
                entity.Set(property.Name, dictionaryByefloat, displayUnitType);
                return;
            }
            if (value is IDictionary<byte, Guid> dictionaryByeGuid)
            {
                entity.Set(property.Name, dictionaryByeGuid, displayUnitType);
                return;
            }
            if (value is IDictionary<byte, int> dictionaryByeint)
            {
                entity.Set(property.Name, dictionaryByeint, displayUnitType);
                return;
            }
            if (value is IDictionary<byte, short> dictionaryByeshort)
            {
                entity.Set(property.Name, dictionaryByeshort, displayUnitType);
                return;
            }
            if (value is IDictionary<byte, string> dictionaryBeystring)
            {
                entity.Set(property.Name, dictionaryBeystring, displayUnitType);
                return;
            }
            // Byte keys are kept while each Point is rebuilt as a UV from its X and Y.
            if (value is IDictionary<byte, System.Windows.Point> dictionaryBeyPoint)
            {
                IDictionary<byte, UV> dictionaryBeyUV = new Dictionary<byte, UV>();
                foreach (var item in dictionaryBeyPoint)
                {
                    dictionaryBeyUV.Add(item.Key, new UV(item.Value.X, item.Value.Y));
                }
                entity.Set(property.Name, dictionaryBeyUV, displayUnitType);
                return;
            }
            if (value is IDictionary<byte, System.Windows.Media.Media3D.Vector3D> dictionaryBeyVector)
            {
                IDictionary<byte, XYZ> dictionaryBeyXYZ = new Dictionary<byte, XYZ>();
                foreach (var item in dictionaryBeyVector)
                {
                    dictionaryBeyXYZ.Add(item.Key, new XYZ(item.Value.X, item.Value.Y, item.Value.Z));
                }
                entity.Set(property.Name, dictionaryBeyXYZ, displayUnitType);
                return;
            }
        }
        /// <summary>
        /// Handles CW_ElementId keys. Unlike the other helpers, every branch builds a new
        /// dictionary, because each key must become a Revit ElementId made from its IntegerValue
        /// whatever the value type is. Values that need it are converted in the same loop. As
        /// elsewhere, the first match is written and the method returns.
        /// </summary>
        private static void ElementIdValues(object objectToWrite,Entity entity, PropertyInfo property, Type keyType,Type valueType, DisplayUnitType displayUnitType)
        {
            //Key : ElementId
            object value = property.GetValue(objectToWrite);

            if (value is IDictionary<CW_ElementId, bool> dictionaryCw_ElementIdBool)
            {
                IDictionary<ElementId, bool> dictionaryElementIdBool = new Dictionary<ElementId, bool>();
                foreach (var item in dictionaryCw_ElementIdBool)
                {
                    // Only the key is converted here; the bool value is copied as it is.
                    dictionaryElementIdBool.Add(new ElementId(item.Key.IntegerValue), item.Value);
                }
                entity.Set(property.Name, dictionaryElementIdBool, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, byte> dictionaryCw_ElementIdByte)
            {
                IDictionary<ElementId, byte> dictionaryElementIdByte = new Dictionary<ElementId, byte>();
                foreach (var item in dictionaryCw_ElementIdByte)
                {
                    dictionaryElementIdByte.Add(new ElementId(item.Key.IntegerValue), item.Value);
                }
                entity.Set(property.Name, dictionaryElementIdByte, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, double> dictionaryCw_ElementIdDouble)
            {
                IDictionary<ElementId, double> dictionaryElementIddouble = new Dictionary<ElementId, double>();
                foreach (var item in dictionaryCw_ElementIdDouble)
                {
                    dictionaryElementIddouble.Add(new ElementId(item.Key.IntegerValue), item.Value);
                }
                entity.Set(property.Name, dictionaryElementIddouble, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, CW_ElementId> dictionaryCw_ElementIdCw_ElemendId)
            {
                IDictionary<ElementId, ElementId> dictionaryElementIdElemendId = new Dictionary<ElementId, ElementId>();
                foreach (var item in dictionaryCw_ElementIdCw_ElemendId)
                {
                    // Both sides are converted, so key 5 mapped to value 9, by IntegerValue, is
                    // stored as ElementId(5) mapped to ElementId(9).
                    dictionaryElementIdElemendId.Add(new ElementId(item.Key.IntegerValue), new ElementId(item.Value.IntegerValue));
                }
                entity.Set(property.Name, dictionaryElementIdElemendId, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, float> dictionaryCw_ElementIdfloat)
            {
                IDictionary<ElementId, float> dictionaryElementIdfloat = new Dictionary<ElementId, float>();
                foreach (var item in dictionaryCw_ElementIdfloat)
                {
                    dictionaryElementIdfloat.Add(new ElementId(item.Key.IntegerValue), item.Value);
                }
                entity.Set(property.Name, dictionaryElementIdfloat, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, Guid> dictionaryCw_ElementIdGuid)
            {
                IDictionary<ElementId, Guid> dictionaryElementIdGuid = new Dictionary<ElementId, Guid>();
                foreach (var item in dictionaryCw_ElementIdGuid)
                {
                    dictionaryElementIdGuid.Add(new ElementId(item.Key.IntegerValue), item.Value);
                }
                entity.Set(property.Name, dictionaryElementIdGuid, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, int> dictionaryCw_ElementIdint)
            {
                IDictionary<ElementId, int> dictionaryElementIdint = new Dictionary<ElementId, int>();
                foreach (var item in dictionaryCw_ElementIdint)
                {
                    dictionaryElementIdint.Add(new ElementId(item.Key.IntegerValue), item.Value);
                }
                entity.Set(property.Name, dictionaryElementIdint, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, short> dictionaryCw_ElementIdshort)
            {
                IDictionary<ElementId, short> dictionaryElementIdshort = new Dictionary<ElementId, short>();
                foreach (var item in dictionaryCw_ElementIdshort)
                {
                    dictionaryElementIdshort.Add(new ElementId(item.Key.IntegerValue), item.Value);
                }
                entity.Set(property.Name, dictionaryElementIdshort, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, string> dictionaryCw_ElementIdstring)
            {
                IDictionary<ElementId, string> dictionaryElementIdstring = new Dictionary<ElementId, string>();
                foreach (var item in dictionaryCw_ElementIdstring)
                {
                    dictionaryElementIdstring.Add(new ElementId(item.Key.IntegerValue), item.Value);
                }
                entity.Set(property.Name, dictionaryElementIdstring, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, System.Windows.Point> dictionaryCw_ElementIdUV)
            {
                IDictionary<ElementId, UV> dictionaryElementIdUV = new Dictionary<ElementId, UV>();
                foreach (var item in dictionaryCw_ElementIdUV)
                {
                    // Key and value are converted in one step: the key to an ElementId, and the
                    // Point to a UV from its X and Y.
                    dictionaryElementIdUV.Add(new ElementId(item.Key.IntegerValue), new UV(item.Value.X, item.Value.Y));
                }
                entity.Set(property.Name, dictionaryElementIdUV, displayUnitType);
                return;
            }
            if (value is IDictionary<CW_ElementId, System.Windows.Media.Media3D.Vector3D> dictionaryCw_ElementIdXYZ)
            {
                IDictionary<ElementId, XYZ> dictionaryElementIdXYZ = new Dictionary<ElementId, XYZ>();
                foreach (var item in dictionaryCw_ElementIdXYZ)
                {
                    // The Vector3D value becomes an XYZ with the same three components, alongside
                    // the converted key.
                    dictionaryElementIdXYZ.Add(new ElementId(item.Key.IntegerValue), new XYZ(item.Value.X, item.Value.Y, item.Value.Z));
                }
                entity.Set(property.Name, dictionaryElementIdXYZ, displayUnitType);
                return;
            }
        }
        /// <summary>
        /// Handles dictionaries whose key type is an enum. Enum keys are converted to integers
        /// before the value type tests; the enum-to-enum case converts the values as well.
        /// </summary>
        private static void EnumValues(object objectToWrite, Entity entity, PropertyInfo property, Type keyType, Type valueType, DisplayUnitType displayUnitType)
        {
            // For the enum-to-enum case this original dictionary is what the later enum-value
            // branch iterates. Every other case replaces it with an int-keyed copy just below.
            object value = property.GetValue(objectToWrite);
            // The enum key type is known only at run time, so the dictionary is read through the
            // non-generic IDictionary interface. A Dictionary<int, valueType> is then created by
            // reflection to receive the entries. After this, value is int-keyed, and the int-keyed
            // pattern tests below can match it.
            if (!valueType.IsEnum && value is IDictionary enumKeyed)
            {
                // valueType comes from the property's declared generic argument, so each entry's
                // value fits the new dictionary without conversion.
                IDictionary converted = (IDictionary)Activator.CreateInstance(typeof(Dictionary<,>).MakeGenericType(typeof(int), valueType));
                foreach (DictionaryEntry item in enumKeyed)
                {
                    // Convert.ToInt32 yields the enum member's numeric value. An entry with a key
                    // member defined as 2 and a value of 1.5 becomes 2 mapped to 1.5, which the
                    // double branch then writes. An enum whose underlying value lies outside the
                    // int range makes Convert.ToInt32 throw OverflowException.
                    converted.Add(Convert.ToInt32(item.Key), item.Value);
                }
                // From here on only the int-keyed copy is tested and written.
                value = converted;
            }
            // These first four branches have no return, but at most one of them can match. The
            // enum-value branch is skipped for them because valueType is not an enum, and the
            // later tests need other value types. The dictionary is therefore still written only
            // once.
            if (value is IDictionary<int, bool> dictionaryIntBool)
            {
                entity.Set(property.Name, dictionaryIntBool, displayUnitType);
            }
            if (value is IDictionary<int, byte> dictionaryIntByte)
            {
                entity.Set(property.Name, dictionaryIntByte, displayUnitType);
            }
            if (value is IDictionary<int, double> dictionaryIntDouble)
            {
                entity.Set(property.Name, dictionaryIntDouble, displayUnitType);
            }
            // Uses the same ElementId conversion as the other helpers, keyed by the enum's int
            // value.
            if (value is IDictionary<int, CW_ElementId> dictionaryIntCw_ElementId)
            {
                IDictionary<int, ElementId> dictionaryIntElementId = new Dictionary<int, ElementId>();
                foreach (var item in dictionaryIntCw_ElementId)
                {
                    dictionaryIntElementId.Add(item.Key, new ElementId(item.Value.IntegerValue));
                }
                entity.Set(property.Name, dictionaryIntElementId, displayUnitType);
            }
            // Reached with the original enum-keyed dictionary, because the conversion at the top
            // is skipped when the value type is an enum. Keys and values are both stored as int,
            // so a map from one enum to another becomes Dictionary<int, int>, and the method
            // returns.
            if (valueType.IsEnum)
            {
                IDictionary<int, int> dictionaryIntInt = new Dictionary<int, int>();
                // The dictionary is handled as dynamic so that each entry's Key and Value are
                // bound at run time, where their enum types are known, and can then be cast to
                // int.
                dynamic enumDictionary = (IDictionary)value;
                foreach (dynamic item in enumDictionary)
                {
                    // An entry whose key member is defined as 1 and whose value member is defined
                    // as 3 is stored as 1 mapped to 3.
                    dictionaryIntInt.Add((int)item.Key, (int)item.Value);
                }
                entity.Set(property.Name, dictionaryIntInt, displayUnitType);
                return;
            }
            if (value is IDictionary<int, float> dictionaryIntfloat)
            {
                entity.Set(property.Name, dictionaryIntfloat, displayUnitType);
                return;
            }
            if (value is IDictionary<int, Guid> dictionaryIntGuid)
            {
                entity.Set(property.Name, dictionaryIntGuid, displayUnitType);
                return;
            }
            // An enum-keyed dictionary with int values also arrives here, once the conversion at
            // the top has turned it into a Dictionary<int, int>.
            if (value is IDictionary<int, int> dictionaryIntint)
            {
                entity.Set(property.Name, dictionaryIntint, displayUnitType);
                return;
            }
            if (value is IDictionary<int, short> dictionaryIntshort)
            {
                entity.Set(property.Name, dictionaryIntshort, displayUnitType);
                return;
            }
            if (value is IDictionary<int, string> dictionaryIntstring)
            {
                entity.Set(property.Name, dictionaryIntstring, displayUnitType);
                return;
            }
            if (value is IDictionary<int, System.Windows.Point> dictionaryIntUV)
            {
                IDictionary<int, UV> dictionaryIntUV2 = new Dictionary<int, UV>();
                foreach (var item in dictionaryIntUV)
                {
                    dictionaryIntUV2.Add(item.Key, new UV(item.Value.X, item.Value.Y));
                }
                entity.Set(property.Name, dictionaryIntUV2, displayUnitType);
                return;
            }
            // This is the last test. A value type matching no branch, for example long after the
            // conversion at the top, leaves the method without a write.
            if (value is IDictionary<int, System.Windows.Media.Media3D.Vector3D> dictionaryIntXYZ)
            {
                IDictionary<int, XYZ> dictionaryIntXYZ2 = new Dictionary<int, XYZ>();
                foreach (var item in dictionaryIntXYZ)
                {
                    dictionaryIntXYZ2.Add(item.Key, new XYZ(item.Value.X, item.Value.Y, item.Value.Z));
                }
                entity.Set(property.Name, dictionaryIntXYZ2, displayUnitType);
            }
        }
        /// <summary>
        /// Handles Guid keys. It follows the same value-type order and conversions as BoolValues,
        /// writes the first match, and otherwise writes nothing.
        /// </summary>
        private static void GuidValues(object objectToWrite,Entity entity, PropertyInfo property, Type keyType,Type valueType, DisplayUnitType displayUnitType)
        {
            //Key : Guid
            object value = property.GetValue(objectToWrite);
            if (value is IDictionary<Guid, bool> dictionaryGuidBool)
            {
                entity.Set(property.Name, dictionaryGuidBool, displayUnitType);
                return;
            }
            if (value is IDictionary<Guid, byte> dictionaryGuidByte)
            {
                entity.Set(property.Name, dictionaryGuidByte, displayUnitType);
                return;
            }
            if (value is IDictionary<Guid, double> dictionaryGuidDouble)
            {
                entity.Set(property.Name, dictionaryGuidDouble, displayUnitType);
                return;
            }
            // Guid keys are kept while each CW_ElementId value is rebuilt from its IntegerValue.
            if (value is IDictionary<Guid, CW_ElementId> dictionaryGuidCw_ElementId)
            {
                IDictionary<Guid, ElementId> dictionaryGuidElementId = new Dictionary<Guid, ElementId>();
                foreach (var item in dictionaryGuidCw_ElementId)
                {
                    dictionaryGuidElementId.Add(item.Key, new ElementId(item.Value.IntegerValue));
                }
                entity.Set(property.Name, dictionaryGuidElementId, displayUnitType);
                return;
            }
            if (value is IDictionary<Guid, float> dictionaryGuidfloat)
            {
                entity.Set(property.Name, dictionaryGuidfloat, displayUnitType);
                return;
            }
            if (value is IDictionary<Guid, Guid> dictionaryGuidGuid)
            {
                entity.Set(property.Name, dictionaryGuidGuid, displayUnitType);
                return;
            }
            if (value is IDictionary<Guid, int> dictionaryGuidint)
            {
                entity.Set(property.Name, dictionaryGuidint, displayUnitType);
                return;
            }
            if (value is IDictionary<Guid, short> dictionaryGuidshort)
            {
                entity.Set(property.Name, dictionaryGuidshort, displayUnitType);
                return;
            }
            if (value is IDictionary<Guid, string> dictionaryGuidstring)
            {
                entity.Set(property.Name, dictionaryGuidstring, displayUnitType);
                return;
            }
            // Guid keys are kept while each Point value is rebuilt as a UV.
            if (value is IDictionary<Guid, System.Windows.Point> dictionaryGuidUV)
            {
                IDictionary<Guid, UV> dictionaryGuidUV2 = new Dictionary<Guid, UV>();
                foreach (var item in dictionaryGuidUV)
                {
                    dictionaryGuidUV2.Add(item.Key, new UV(item.Value.X, item.Value.Y));
                }
                entity.Set(property.Name, dictionaryGuidUV2, displayUnitType);
                return;
            }
            if (value is IDictionary<Guid, System.Windows.Media.Media3D.Vector3D> dictionaryGuidXYZ)
            {
                IDictionary<Guid, XYZ> dictionaryGuidXYZ2 = new Dictionary<Guid, XYZ>();
                foreach (var item in dictionaryGuidXYZ)
                {
                    dictionaryGuidXYZ2.Add(item.Key, new XYZ(item.Value.X, item.Value.Y, item.Value.Z));
                }
                entity.Set(property.Name, dictionaryGuidXYZ2, displayUnitType);
            }
        }
        /// <summary>
        /// Handles dictionaries declared with int keys. Enum-keyed dictionaries do not come here,
        /// since Write sends them to EnumValues, which uses the same int-keyed tests after
        /// converting the keys. The value-type order and conversions match the other helpers.
        /// </summary>
        private static void IntValues(object objectToWrite, Entity entity, PropertyInfo property, Type keyType, Type valueType, DisplayUnitType displayUnitType)
        {
            object value = property.GetValue(objectToWrite);
            //key int
            if (value is IDictionary<int, bool> dictionaryIntBool)
            {
                entity.Set(property.Name, dictionaryIntBool, displayUnitType);
                return;
            }
            if (value is IDictionary<int, byte> dictionaryIntByte)
            {
                entity.Set(property.Name, dictionaryIntByte, displayUnitType);
                return;
            }
            if (value is IDictionary<int, double> dictionaryIntDouble)
            {
                entity.Set(property.Name, dictionaryIntDouble, displayUnitType);
                return;
            }
            // int keys are kept while each CW_ElementId value becomes an ElementId with the same
            // IntegerValue.
            if (value is IDictionary<int, CW_ElementId> dictionaryIntCw_ElementId)
            {
                IDictionary<int, ElementId> dictionaryIntElementId = new Dictionary<int, ElementId>();
                foreach (var item in dictionaryIntCw_ElementId)
                {
                    dictionaryIntElementId.Add(item.Key, new ElementId(item.Value.IntegerValue));
                }
                entity.Set(property.Name, dictionaryIntElementId, displayUnitType);
                return;
            }
            if (value is IDictionary<int, float> dictionaryIntfloat)
            {
                entity.Set(property.Name, dictionaryIntfloat, displayUnitType);
                return;
            }
            if (value is IDictionary<int, Guid> dictionaryIntGuid)
            {
                entity.Set(property.Name, dictionaryIntGuid, displayUnitType);
                return;
            }
            if (value is IDictionary<int, int> dictionaryIntint)
            {
                entity.Set(property.Name, dictionaryIntint, displayUnitType);
                return;
            }
            if (value is IDictionary<int, short> dictionaryIntshort)
            {
                entity.Set(property.Name, dictionaryIntshort, displayUnitType);
                return;
            }
            if (value is IDictionary<int, string> dictionaryIntstring)
            {
                entity.Set(property.Name, dictionaryIntstring, displayUnitType);
                return;
            }
            if (value is IDictionary<int, System.Windows.Point> dictionaryIntUV)
            {
                IDictionary<int, UV> dictionaryIntUV2 = new Dictionary<int, UV>();
                foreach (var item in dictionaryIntUV)
                {
                    dictionaryIntUV2.Add(item.Key, new UV(item.Value.X, item.Value.Y));
                }
                entity.Set(property.Name, dictionaryIntUV2, displayUnitType);
                return;
            }
            // This is the last test. For an unlisted value type such as IDictionary<int, long>,
            // the method ends without calling Entity.Set.
            if (value is IDictionary<int, System.Windows.Media.Media3D.Vector3D> dictionaryIntXYZ)
            {
                IDictionary<int, XYZ> dictionaryIntXYZ2 = new Dictionary<int, XYZ>();
                foreach (var item in dictionaryIntXYZ)
                {
                    dictionaryIntXYZ2.Add(item.Key, new XYZ(item.Value.X, item.Value.Y, item.Value.Z));
                }
                entity.Set(property.Name, dictionaryIntXYZ2, displayUnitType);
            }

        }
        /// <summary>
        /// Handles short keys. It uses the same value-type order and conversions as the other
        /// helpers; the first match is written, and null or unlisted value types write nothing.
        /// </summary>
        private static void ShortValues(object objectToWrite,Entity entity, PropertyInfo property, Type keyType,Type valueType, DisplayUnitType displayUnitType)
        {
            object value = property.GetValue(objectToWrite);
            //key short
            if (value is IDictionary<short, bool> dictionaryShortBool)
            {
                entity.Set(property.Name, dictionaryShortBool, displayUnitType);
                return;
            }
            if (value is IDictionary<short, byte> dictionaryShortByte)
            {
                entity.Set(property.Name, dictionaryShortByte, displayUnitType);
                return;
            }
            if (value is IDictionary<short, double> dictionaryShortDouble)
            {
                entity.Set(property.Name, dictionaryShortDouble, displayUnitType);
                return;
            }
            // short keys are kept while each CW_ElementId value is rebuilt as an ElementId.
            if (value is IDictionary<short, CW_ElementId> dictionaryShortCw_ElementId)
            {
                IDictionary<short, ElementId> dictionaryShortElementId = new Dictionary<short, ElementId>();
                foreach (var item in dictionaryShortCw_ElementId)
                {
                    dictionaryShortElementId.Add(item.Key, new ElementId(item.Value.IntegerValue));
                }
                entity.Set(property.Name, dictionaryShortElementId, displayUnitType);
                return;
            }
            if (value is IDictionary<short, float> dictionaryShortfloat)
            {
                entity.Set(property.Name, dictionaryShortfloat, displayUnitType);
                return;
            }
            if (value is IDictionary<short, Guid> dictionaryShortGuid)
            {
                entity.Set(property.Name, dictionaryShortGuid, displayUnitType);
                return;
            }
            if (value is IDictionary<short, int> dictionaryShortint)
            {
                entity.Set(property.Name, dictionaryShortint, displayUnitType);
                return;
            }
            if (value is IDictionary<short, short> dictionaryShortshort)
            {
                entity.Set(property.Name, dictionaryShortshort, displayUnitType);
                return;
            }
            if (value is IDictionary<short, string> dictionaryShortstring)
            {
                entity.Set(property.Name, dictionaryShortstring, displayUnitType);
                return;
            }
            if (value is IDictionary<short, System.Windows.Point> dictionaryShortUV)
            {
                IDictionary<short, UV> dictionaryShortUV2 = new Dictionary<short, UV>();
                foreach (var item in dictionaryShortUV)
                {
                    dictionaryShortUV2.Add(item.Key, new UV(item.Value.X, item.Value.Y));
                }
                entity.Set(property.Name, dictionaryShortUV2, displayUnitType);
                return;
            }
            // This is the last test for short keys. If no earlier shape matched and this one does
            // not either, the method ends without writing.
            if (value is IDictionary<short, System.Windows.Media.Media3D.Vector3D> dictionaryShortXYZ)
            {
                IDictionary<short, XYZ> dictionaryShortXYZ2 = new Dictionary<short, XYZ>();
                foreach (var item in dictionaryShortXYZ)
                {
                    dictionaryShortXYZ2.Add(item.Key, new XYZ(item.Value.X, item.Value.Y, item.Value.Z));
                }
                entity.Set(property.Name, dictionaryShortXYZ2, displayUnitType);
            }
        }
        /// <summary>
        /// Handles string keys. It uses the same value-type order and conversions as the other
        /// helpers. Writing happens only for the first matching shape, and a null property value
        /// writes nothing.
        /// </summary>
        private static void StringValues(object objectToWrite,Entity entity, PropertyInfo property, Type keyType,Type valueType, DisplayUnitType displayUnitType)
        {
            //Key : String
            object value = property.GetValue(objectToWrite);
            if (value is IDictionary<string, bool> dictionaryStringBool)
            {
                entity.Set(property.Name, dictionaryStringBool, displayUnitType);
                return;
            }
            if (value is IDictionary<string, byte> dictionaryStringByte)
            {
                entity.Set(property.Name, dictionaryStringByte, displayUnitType);
                return;
            }
            if (value is IDictionary<string, double> dictionaryStringDouble)
            {
                entity.Set(property.Name, dictionaryStringDouble, displayUnitType);
                return;
            }
            // String keys are kept while each CW_ElementId value is rebuilt from its IntegerValue.
            if (value is IDictionary<string, CW_ElementId> dictionaryStringCw_ElementId)
            {
                IDictionary<string, ElementId> dictionaryStringElementId = new Dictionary<string, ElementId>();
                foreach (var item in dictionaryStringCw_ElementId)
                {
                    dictionaryStringElementId.Add(item.Key, new ElementId(item.Value.IntegerValue));
                }
                entity.Set(property.Name, dictionaryStringElementId, displayUnitType);
                return;
            }
            if (value is IDictionary<string, float> dictionaryStringfloat)
            {
                entity.Set(property.Name, dictionaryStringfloat, displayUnitType);
                return;
            }
            if (value is IDictionary<string, Guid> dictionaryStringGuid)
            {
                entity.Set(property.Name, dictionaryStringGuid, displayUnitType);
                return;
            }
            if (value is IDictionary<string, int> dictionaryStringint)
            {
                entity.Set(property.Name, dictionaryStringint, displayUnitType);
                return;
            }
            if (value is IDictionary<string, short> dictionaryStringshort)
            {
                entity.Set(property.Name, dictionaryStringshort, displayUnitType);
                return;
            }
            if (value is IDictionary<string, string> dictionaryStringstring)
            {
                entity.Set(property.Name, dictionaryStringstring, displayUnitType);
                return;
            }
            // String keys are kept while each Point value is rebuilt as a UV.
            if (value is IDictionary<string, System.Windows.Point> dictionaryStringUV)
            {
                IDictionary<string, UV> dictionaryStringUV2 = new Dictionary<string, UV>();
                foreach (var item in dictionaryStringUV)
                {
                    dictionaryStringUV2.Add(item.Key, new UV(item.Value.X, item.Value.Y));
                }
                entity.Set(property.Name, dictionaryStringUV2, displayUnitType);
                return;
            }
            // This is the last test for string keys. Each Vector3D value becomes an XYZ, and a
            // value type matching no branch writes nothing.
            if (value is IDictionary<string, System.Windows.Media.Media3D.Vector3D> dictionaryStringXYZ)
            {
                IDictionary<string, XYZ> dictionaryStringXYZ2 = new Dictionary<string, XYZ>();
                foreach (var item in dictionaryStringXYZ)
                {
                    dictionaryStringXYZ2.Add(item.Key, new XYZ(item.Value.X, item.Value.Y, item.Value.Z));
                }
                entity.Set(property.Name, dictionaryStringXYZ2, displayUnitType);
            }
        }
    }
}
