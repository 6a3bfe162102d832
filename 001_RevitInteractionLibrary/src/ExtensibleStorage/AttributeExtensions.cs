using System;
using System.Linq;
using System.Reflection;

namespace RevitInteractionLibrary.ExtensibleStorage
{
    /// <summary>
    /// Looks up attributes by reflection, including inherited ones, and gives back the first match
    /// or null.
    /// </summary>
    public static class AttributeExtensions
    {
        /// <summary>
        /// Gets a valid cWAttribute from a type T object.
        /// </summary>
        /// <typeparam name="TAttribute">The attribute type</typeparam>
        /// <param name="type">The type to retrieve the type of</param>
        /// <returns></returns>
        public static TAttribute GetAttribute<TAttribute>(this Type type) where TAttribute : Attribute
        {
            //returns attribute, or null, regardless of the possibility of a null object
            return type.GetCustomAttributes(typeof(TAttribute), true).FirstOrDefault() as TAttribute;
        }

        /// <summary>
        /// Gets a valid cWAttribute from a type T property.
        /// </summary>
        /// <typeparam name="TAttribute">The attribute type</typeparam>
        /// <param name="pi">The property info to retrieve the attribute of</param>
        /// <returns></returns>
        public static TAttribute ContainsPropertyAttribute<TAttribute>(this PropertyInfo pi) where TAttribute : Attribute
        {
            //returns attribute, or null, regardless of the possibility of a null object
            return pi.GetCustomAttributes(typeof(TAttribute), true).FirstOrDefault() as TAttribute;
        }
    }
}
