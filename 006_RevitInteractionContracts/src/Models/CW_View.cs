/*
 * Serializable view model that embeds its generating level as a full CW_Level. XmlInclude lets
 * plan and sheet views serialize through CW_View references.
 */
using System;
using System.Runtime.CompilerServices;
using System.Xml.Serialization;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    [XmlInclude(typeof(CW_ViewPlan))]
    [XmlInclude(typeof(CW_ViewSheet))]
    public class CW_View : CW_Element
    {
        public CW_Level GenLevel { get; set; }
        public string Title { get; set; }
        public string ViewName { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
