/*
 * Reflection helpers that return the first attribute of a requested type on a type or property,
 * passing inherit as true, or null when there is none.
 */
using System;
using System.Linq;
using System.Reflection;

namespace CW_API.Controllers
{
    public static class AttributeExtensions
    {
        public static TAttribute GetAttribute<TAttribute>(this Type type) where TAttribute : Attribute
        {
            var attribute = type.GetCustomAttributes(typeof (TAttribute), true).FirstOrDefault() as TAttribute;

            return attribute;
        }

        /// <summary>
        /// Returns the attribute itself or null, not a bool, despite its name.
        /// </summary>
        public static TAttribute ContainsPropertyAttribute<TAttribute>(this PropertyInfo pi)
            where TAttribute : Attribute
        {
            var attribute = pi.GetCustomAttributes(typeof (TAttribute), true).FirstOrDefault() as TAttribute;

            return attribute;
        }
    }
}
