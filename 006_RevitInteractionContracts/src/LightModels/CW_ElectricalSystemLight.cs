/*
 * Serializable light electrical system that adds circuit, panel, rating, pole, voltage, slot, wire
 * size and load values to CW_MEPSystemLight. All of them are plain values with no unit
 * information.
 */
using RevitInteractionContracts.Enums;
using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_ElectricalSystemLight : CW_MEPSystemLight
    {
        public string CircuitNumber { get; set; }
        public CW_CircuitType CircuitType { get; set; }
        public double Rating { get; set; }
        public int PolesNumber { get; set; }
        public string PanelName { get; set; }
        public double Voltage { get; set; }
        public string WireSizeString { get; set; }
        public int StartSlot { get; set; }

        public double TrueCurrent { get; set; }
        public double TrueLoad { get; set; }
    }
}
