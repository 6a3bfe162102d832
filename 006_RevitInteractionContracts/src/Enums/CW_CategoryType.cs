/*
 * Category kinds with fixed explicit numbers; the value 3 is skipped.
 */
namespace RevitInteractionContracts.Enums
{
    public enum CW_CategoryType
    {
        Invalid = 0,
        Model = 1,
        Annotation = 2,
        Internal = 4,
        AnalyticalModel = 5
    }
}
