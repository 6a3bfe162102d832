/*
 * Serializable level model that holds Elevation and ProjectElevation as plain doubles, with no
 * unit attached to either value.
 */
using RevitInteractionContracts.Enums;
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    public class CW_Level : CW_Element
    {
        public double Elevation { get; set; }
        public double ProjectElevation { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
