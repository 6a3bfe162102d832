/*
 * Empty serializable base for element locations. XmlInclude lets point and curve locations
 * serialize through CW_Element.Location.
 */
using System;
using System.Xml.Serialization;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    [XmlInclude(typeof(CW_LocationPoint))]
    [XmlInclude(typeof(CW_LocationCurve))]
    public class CW_Location
    {
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
