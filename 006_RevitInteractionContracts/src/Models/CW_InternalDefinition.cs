/*
 * Serializable built-in parameter definition with an element id, an integer built-in parameter
 * value and a unit type. ParameterUtils compares internal definitions by Id only.
 */
using System;
using System.Runtime.CompilerServices;
using RevitInteractionContracts.Enums;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_InternalDefinition : CW_Definition
    {
        public CW_ElementId Id { get; set; }
        public int BuiltInParameter { get; set; }
        public CW_UnitType UnitType { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
