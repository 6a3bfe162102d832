/*
 * Serializable light view with a title, a name and an embedded light level. XmlInclude lets the
 * plan and sheet subclasses serialize through this type.
 */
using System;
using System.Xml.Serialization;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    [XmlInclude(typeof(CW_ViewPlanLight))]
    [XmlInclude(typeof(CW_ViewSheetLight))]
    public class CW_ViewLight : CW_ElementLight
    {
        public CW_LevelLight GenLevel { get; set; }
        public string Title { get; set; }
        public string ViewName { get; set; }
    }
}
