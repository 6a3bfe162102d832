/*
 * Serializable minimal view whose generating level is a plain string. XmlInclude lets the plan and
 * sheet subclasses serialize through this type.
 */
using System;
using System.Xml.Serialization;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    [XmlInclude(typeof(CW_ViewPlanMinimal))]
    [XmlInclude(typeof(CW_ViewSheetMinimal))]
    public class CW_ViewMinimal : CW_ElementMinimal
    {
        public string GenLevel { get; set; }
        public string Title { get; set; }
        public string ViewName { get; set; }
    }
}
