/*
 * Serializable light level that holds Elevation and ProjectElevation as plain doubles, with no
 * unit attached to either value.
 */
using RevitInteractionContracts.Enums;
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.LightModels
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    public class CW_LevelLight : CW_ElementLight
    {
        public double Elevation { get; set; }
        public double ProjectElevation { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
