/*
 * Serializable shared-parameter definition identified by GUID. ParameterUtils compares external
 * definitions by this GUID alone and ignores Name and Description.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_ExternalDefinition : CW_Definition
    {
        public Guid GUID { get; set; }
        public string Description { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
