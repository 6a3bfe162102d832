/*
 * Serializable base for parameter definitions that holds only the name. XmlInclude lets internal
 * and external definitions serialize through CW_Definition-typed properties such as
 * CW_Parameter.Definition.
 */
using System;
using System.Runtime.CompilerServices;
using System.Xml.Serialization;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    [XmlInclude(typeof(CW_InternalDefinition))]
    [XmlInclude(typeof(CW_ExternalDefinition))]
    public class CW_Definition
    {
        public string Name { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
