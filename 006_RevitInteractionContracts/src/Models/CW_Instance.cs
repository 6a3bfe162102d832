/*
 * Serializable base for instance models. XmlInclude lets family and link instances serialize
 * through CW_Instance references.
 */
using System;
using System.Runtime.CompilerServices;
using System.Xml.Serialization;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    [XmlInclude(typeof(CW_FamilyInstance))]
    [XmlInclude(typeof(CW_RevitLinkInstance))]
    public class CW_Instance : CW_Element
    {

    }
#pragma warning restore CS0612 // Type or member is obsolete
}
