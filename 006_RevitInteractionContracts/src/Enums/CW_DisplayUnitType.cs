namespace RevitInteractionContracts.Enums
{
    /// <summary>
    /// Mirrors Revit's DisplayUnitType by name: the savers and readers parse the name into the
    /// Revit enum. DUT_CUSTOM is the default of CW_FieldInformation.
    /// </summary>
    public enum CW_DisplayUnitType
    {
        DUT_UNDEFINED = -2,
        DUT_CUSTOM = -1,
        DUT_METERS = 0,
        DUT_CENTIMETERS = 1,
        DUT_MILLIMETERS = 2,
        DUT_DECIMAL_FEET = 3,
        DUT_DECIMAL_INCHES = 4,
        DUT_SQUARE_METERS = 5,
        DUT_CUBIC_METERS = 6,
        DUT_DECIMAL_DEGREES = 7,
        DUT_GENERAL = 8,
        DUT_AMPERES = 9,
        DUT_VOLTS = 10
    }
}
