/*
 * Attribute placed on a property to describe it with documentation text and, optionally, a unit
 * type and a display unit; AllowMultiple = false permits at most one per property.
 */
using System;
using RevitInteractionContracts.Enums;

namespace RevitInteractionContracts.Attributes
{
    [AttributeUsage(AttributeTargets.Property, AllowMultiple = false)]
    public class CW_FieldInformation : Attribute
    {
        public string Documentation { get; set; }

        public CW_UnitType UnitType { get; set; }

        public CW_DisplayUnitType DisplayUnitType { get; set; }

        /// <summary>
        /// Without unit arguments both units default to the custom values, so a property that is
        /// only documented still gets defined units.
        /// </summary>
        public CW_FieldInformation(string documentation)
        {
            Documentation = documentation;
            UnitType = CW_UnitType.UT_Custom;
            DisplayUnitType = CW_DisplayUnitType.DUT_CUSTOM;

        }

        /// <summary>
        /// Only the display unit falls back to the custom value here.
        /// </summary>
        public CW_FieldInformation(string documentation, CW_UnitType unitType)
        {
            Documentation = documentation;
            UnitType = unitType;
            DisplayUnitType = CW_DisplayUnitType.DUT_CUSTOM;
        }

        public CW_FieldInformation(string documentation, CW_UnitType unitType, CW_DisplayUnitType displayUnitType)
        {
            Documentation = documentation;
            UnitType = unitType;
            DisplayUnitType = displayUnitType;
        }
    }
}
