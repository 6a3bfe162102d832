/*
 * Serializable minimal assembly instance that holds the assembly type name and its member element
 * ids as integers.
 */
using System;
using System.Collections.Generic;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_AssemblyInstanceMinimal : CW_ElementMinimal
    {
        public string AssemblyTypeName { get; set; }
        public List<int> MemberIds { get; set; }
    }
}
