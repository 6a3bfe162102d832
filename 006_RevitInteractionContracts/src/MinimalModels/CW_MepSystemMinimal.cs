/*
 * Serializable minimal MEP system whose members are a list of strings rather than element objects.
 * XmlInclude lets the electrical, piping and mechanical subclasses serialize through this type.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    [XmlInclude(typeof(CW_ElectricalSystemMinimal))]
    [XmlInclude(typeof(CW_PipingSystemMinimal))]
    [XmlInclude(typeof(CW_MechanicalSystemMinimal))]
    public class CW_MEPSystemMinimal : CW_ElementMinimal
    {
        public string BaseEquipmentUniqueId { get; set; }
        public int BaseEquipmentConnectorId { get; set; }
        public List<string> Elements { get; set; }
    }
}
