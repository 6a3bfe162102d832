/*
 * Serializable base for the minimal element models, which identifies an element by document title,
 * unique id, integer id and name. The XmlInclude list lets XmlSerializer handle each listed
 * subclass through a CW_ElementMinimal reference. A new subclass needs its own entry here to be
 * serialized that way.
 */
using System;
using System.Xml.Serialization;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    [XmlInclude(typeof(CW_AssemblyInstanceMinimal))]
    [XmlInclude(typeof(CW_AssemblyTypeMinimal))]
    [XmlInclude(typeof(CW_FamilyInstanceMinimal))]
    [XmlInclude(typeof(CW_FamilySymbolMinimal))]
    [XmlInclude(typeof(CW_LevelMinimal))]
    [XmlInclude(typeof(CW_MEPSystemMinimal))]
    [XmlInclude(typeof(CW_RevitLinkInstanceMinimal))]
    [XmlInclude(typeof(CW_RevitLinkTypeMinimal))]
    [XmlInclude(typeof(CW_SpatialElementMinimal))]
    [XmlInclude(typeof(CW_ProjectInfoMinimal))]
    [XmlInclude(typeof(CW_ViewMinimal))]
    [XmlInclude(typeof(CW_GroupMinimal))]
    [XmlInclude(typeof(CW_GroupTypeMinimal))]
    public class CW_ElementMinimal
    {
        public string DocumentTitle { get; set; }
        public string UniqueId { get; set; }
        public int Id { get; set; }
        public string Name { get; set; }
    }
}
