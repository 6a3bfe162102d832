/*
 * Serializable minimal electrical system that adds only the circuit number.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_ElectricalSystemMinimal : CW_MEPSystemMinimal
    {
        public string CircuitNumber { get; set; }
    }
}
