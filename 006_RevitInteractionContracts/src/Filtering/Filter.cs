/*
 * Serializable filter criterion made of a parameter name, operator, compare method, parameter
 * type, storage type and string value, plus a generated Id. Equality and hashing use five of these
 * fields and leave out Id and StorageType. As a result, a copy made by CreateCopyFrom equals its
 * source while keeping an Id of its own.
 */
using System;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Enums;

namespace RevitInteractionContracts.Filtering
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    [CW_Entity("b3406cb7-abed-4ddf-8f4a-3d15ae73be21", "ALLETRA", "Filter for CW_API")]
    public class Filter : IEquatable<Filter>
    {
        [CW_FieldInformation("Filter id")]
        public Guid Id { get; set; }
        [CW_FieldInformation("Operator used in filter")]
        public OperatorType Operator { get; set; }
        [CW_FieldInformation("Type used in filter")]
        public CW_ParameterType FilterType { get; set; }
        [CW_FieldInformation("ParameterName filter")]
        public string ParameterName { get; set; }
        [CW_FieldInformation("Compare method")]
        public CompareType CompareMethod { get; set; }
        [CW_FieldInformation("Storage type")]
        public CW_StorageType StorageType { get; set; }
        [CW_FieldInformation("Filter value")]
        public string Value { get; set; }
        public Filter()
        {
            // Id is always Guid.Empty in a new object, so every Filter that is constructed gets a
            // new Guid.
            if (Id == Guid.Empty)
            {
                Id = Guid.NewGuid();
            }
        }

        public void CreateCopyFrom(Filter filter)
        {
            // The copy gets a new Id instead of the source's, and every other property is copied.
            // Strings are shared by reference.
            Id = Guid.NewGuid();
            Operator = filter.Operator;
            CompareMethod = filter.CompareMethod;
            ParameterName = filter.ParameterName;
            FilterType = filter.FilterType;
            StorageType = filter.StorageType;
            Value = filter.Value;
        }

        public override bool Equals(object obj)
        {
            return obj is Filter item && Equals(item);
        }
        public override int GetHashCode()
        {
            // Starts at 17 and, for each of the five fields that Equals compares, multiplies by 31
            // and adds that field's hash, with a null string counting as 0. Because the block is
            // unchecked, overflow wraps around instead of throwing.
            unchecked
            {
                int hash = 17;
                hash = hash * 31 + Operator.GetHashCode();
                hash = hash * 31 + FilterType.GetHashCode();
                hash = hash * 31 + (ParameterName?.GetHashCode() ?? 0);
                hash = hash * 31 + CompareMethod.GetHashCode();
                hash = hash * 31 + (Value?.GetHashCode() ?? 0);
                return hash;
            }
        }
        public bool Equals(Filter other)
        {
            // If the argument is null, the first member access throws and the catch turns that
            // into false. Strings are compared by value with ordinal ==.
            try
            {
                if (Operator != other.Operator) return false;
                if (FilterType != other.FilterType) return false;
                if (ParameterName != other.ParameterName) return false;
                if (CompareMethod != other.CompareMethod) return false;
                if (Value != other.Value) return false;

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
