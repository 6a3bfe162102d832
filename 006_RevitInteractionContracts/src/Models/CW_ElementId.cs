/*
 * Serializable wrapper around an integer element id with value equality: two instances are equal
 * when their IntegerValue matches, and the hash code is that integer itself.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_ElementId : IEquatable<CW_ElementId>
    {
       
        /// <summary>
        /// Leaves IntegerValue at 0. Serializers that need a parameterless constructor, such as
        /// XmlSerializer, use this one.
        /// </summary>
        public CW_ElementId()
        {
        }

        public CW_ElementId(int integerValue)
        {
           this.IntegerValue = integerValue;
        }

        public int IntegerValue { get; set; }

        public override bool Equals(object obj)
        {
            return obj is CW_ElementId item && Equals(item);
        }
        public override int GetHashCode()
        {
            return this.IntegerValue;
        }
        public bool Equals(CW_ElementId other)
        {
            // If the argument is null, the member access throws and the catch returns false.
            try
            {
                if(IntegerValue != other.IntegerValue) return false;
            }
            catch
            {
                return false;
            }
            return true;
        }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
