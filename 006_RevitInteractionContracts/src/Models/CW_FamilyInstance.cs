/*
 * Serializable family instance model that embeds its family symbol and spatial element as full
 * objects and records whether it is mirrored.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    public class CW_FamilyInstance : CW_Instance
    {
        public CW_SpatialElement SpatialElement { get; set; }
        public CW_FamilySymbol Symbol { get; set; }
        public bool Mirrored { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
