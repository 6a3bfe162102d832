/*
 * Serializable assembly instance model that holds the assembly type name and its members as
 * CW_ElementId objects, which compare by their integer value.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_AssemblyInstance : CW_Element
    {
        public string AssemblyTypeName { get; set; }
        public List<CW_ElementId> MemberIds { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
