namespace RevitInteractionContracts.Enums
{
    /// <summary>
    /// Mirrors Revit's UnitType: the UT_ names and values are Revit's, so a name parses into the
    /// Revit enum and a Revit value casts into this one. Undefined has no Revit counterpart: a
    /// field marked with it is stored without a unit.
    /// </summary>
    public enum CW_UnitType
    {
        Undefined = -3,
        UT_Undefined = -2,
        UT_Custom = -1,
        UT_Length = 0,
        UT_Area = 1,
        UT_Volume = 2,
        UT_Angle = 3,
        UT_Number = 4,
        UT_Mass = 5,
        UT_Force = 6,
        UT_Electrical_Current = 7,
        UT_Electrical_Potential = 8
    }
}
