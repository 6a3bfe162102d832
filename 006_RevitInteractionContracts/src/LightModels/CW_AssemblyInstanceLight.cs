/*
 * Serializable light assembly instance that holds the assembly type name and its member ids as
 * plain integers.
 */
using System;
using System.Collections.Generic;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_AssemblyInstanceLight : CW_ElementLight
    {
        public string AssemblyTypeName { get; set; }
        public List<int> MemberIds { get; set; }
    }
}
