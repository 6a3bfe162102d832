/*
 * Serializable minimal level that holds Elevation and ProjectElevation as plain doubles, with no
 * unit attached to either value.
 */
using RevitInteractionContracts.Enums;
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_LevelMinimal : CW_ElementMinimal
    {
        public double Elevation { get; set; }
        public double ProjectElevation { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
