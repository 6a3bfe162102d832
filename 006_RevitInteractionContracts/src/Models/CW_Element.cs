/*
 * Serializable base element model that carries identity, document, category, level, location,
 * assembly membership and a parameter list. XmlInclude lets the listed types serialize through
 * CW_Element references. Each GetParameter overload scans Parameters in order and returns the
 * first match, or null if none matches; a null Parameters list throws ArgumentNullException.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Xml.Serialization;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    [XmlInclude(typeof(CW_AssemblyInstance))]
    [XmlInclude(typeof(CW_AssemblyType))]
    [XmlInclude(typeof(CW_Category))]
    [XmlInclude(typeof(CW_Document))]
    [XmlInclude(typeof(CW_FamilySymbol))]
    [XmlInclude(typeof(CW_Group))]
    [XmlInclude(typeof(CW_GroupType))]
    [XmlInclude(typeof(CW_Instance))]
    [XmlInclude(typeof(CW_Level))]
    [XmlInclude(typeof(CW_MEPSystem))]
    [XmlInclude(typeof(CW_ProjectInfo))]
    [XmlInclude(typeof(CW_RevitLinkType))]
    [XmlInclude(typeof(CW_SpatialElement))]
    [XmlInclude(typeof(CW_View))]
    public class CW_Element
    {
        public CW_ElementId Id { get; set; }
        public string UniqueId { get; set; }
        public string Name { get; set; }
        public CW_Document Document { get; set; }
        public CW_Category Category { get; set; }
        public List<CW_Parameter> Parameters { get; set; }
        public CW_ElementId LevelId { get; set; }
        public bool Pinned { get; set; }
        public CW_Location Location { get; set; }
        public CW_ElementId AssemblyInstanceId { get; set; }

        /// <summary>
        /// A parameter matches if its definition is the same reference, or if it has the same
        /// runtime type and an equal Name. For example, a separately built CW_ExternalDefinition
        /// named Width finds a parameter whose definition is another CW_ExternalDefinition named
        /// Width, but not a CW_InternalDefinition named Width.
        /// </summary>
        public CW_Parameter GetParameter(CW_Definition definition)
        {
            return Parameters.FirstOrDefault(x => x.Definition == definition
                || (x.Definition != null && definition != null && x.Definition.GetType() == definition.GetType() && x.Definition.Name == definition.Name));
        }

        public CW_Parameter GetParameter(string name)
        {
            // Every parameter checked before a match must have a non-null Definition. Name
            // comparison is ordinal and case-sensitive.
            return Parameters.FirstOrDefault(x => x.Definition.Name == name);
        }

        public CW_Parameter GetParameter(int Id)
        {
            // Compares the integer value of each parameter's Id, so every parameter checked before
            // a match needs a non-null Id.
            return Parameters.FirstOrDefault(x => x.Id.IntegerValue == Id);
        }

        public CW_Parameter GetParameter(System.Guid guid)
        {
            return Parameters.FirstOrDefault(x => x.GUID == guid);
        }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
