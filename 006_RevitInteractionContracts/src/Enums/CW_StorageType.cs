/*
 * Value storage kinds; None is zero, so an unset value reads as None.
 */
namespace RevitInteractionContracts.Enums
{
    public enum CW_StorageType
    {
        None,
        Integer,
        Double,
        String,
        ElementId
    }
}
