/*
 * Serializable light MEP system that holds its base equipment reference and its member light
 * elements. The XmlInclude attributes let XmlSerializer read and write electrical, piping and
 * mechanical subclasses wherever this type is declared.
 */
using System;
using System.Collections.Generic;
using System.Xml.Serialization;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    [XmlInclude(typeof(CW_ElectricalSystemLight))]
    [XmlInclude(typeof(CW_PipingSystemLight))]
    [XmlInclude(typeof(CW_MechanicalSystemLight))]
    public class CW_MEPSystemLight : CW_ElementLight
    {
        public string BaseEquipmentUniqueId { get; set; }
        public int BaseEquipmentConnectorId { get; set; }
        public List<CW_ElementLight> Elements { get; set; }
    }
}
