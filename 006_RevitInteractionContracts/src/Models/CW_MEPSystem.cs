/*
 * Serializable MEP system model that embeds its base equipment as a full family instance.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    public class CW_MEPSystem : CW_Element
    {
        public CW_FamilyInstance BaseEquipment { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
