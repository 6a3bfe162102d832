/*
 * Serializable parameter that holds its definition, identity flags, owner and storage type. The
 * value is kept as a string alongside a human-readable form. IsShared decides whether
 * ParameterUtils compares parameters by GUID or by Id.
 */
using System;
using System.Runtime.CompilerServices;
using RevitInteractionContracts.Enums;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_Parameter
    {
        public CW_Definition Definition { get; set; }
        public System.Guid GUID { get; set; }
        public bool HasValue { get; set; }
        public bool IsShared { get; set; }
        public bool IsReadOnly { get; set; }
        public string OwnerId { get; set; }
        public CW_ElementId Id { get; set; }
        public CW_StorageType StorageType { get; set; }
        public string Value { get; set; }
        public string HumanReadableValue { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
