/*
 * Serializable spatial element model that adds a Number string.
 */
using System;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_SpatialElement : CW_Element
    {
        public string Number { get; set; }
    }
}
