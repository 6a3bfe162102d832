namespace RevitInteractionContracts.Enums
{
    /// <summary>
    /// Mirrors Revit's BuiltInParameter (the members of the Revit API stand-in in stubs/RevitAPI),
    /// names and values: the parameter lookups parse the name into the Revit enum, and the value
    /// variations read the number back as a parameter id.
    /// </summary>
    public enum CW_BuiltInParameter
    {
        INVALID = -1,
        ELEM_TYPE_PARAM = -1002052,
        ELEM_CATEGORY_PARAM = -1002051,
        ELEM_FAMILY_PARAM = -1002053,
        SYMBOL_ID_PARAM = -1002000,
        SYMBOL_NAME_PARAM = -1002001,
        SYMBOL_FAMILY_NAME_PARAM = -1002002,
        ALL_MODEL_MARK = -1001203,
        ALL_MODEL_INSTANCE_COMMENTS = -1010106,
        ROOM_NUMBER = -1006901,
        ROOM_NAME = -1006900,
        SPACE_ASSOC_ROOM_NUMBER = -1006952,
        LEVEL_ELEV = -1007000,
        FAMILY_LEVEL_PARAM = -1001352,
        GROUP_LEVEL = -1002100,
        DWG_IMPORT_SCALE = -1010200,
        DWG_IMPORT_TYPE = -1010201,
        FBX_FILE_IMPORT_SCALE = -1010202,
        IMPORT_TYPE = -1010203
    }
}
