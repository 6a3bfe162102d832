/*
 * Combination operators for IFilter.Operator; Or is zero and the default, and reordering members
 * changes their numeric values.
 */
namespace RevitInteractionContracts.Enums
{
    public enum OperatorType
    {
        Or,
        Nor,
        And,
        Nand,
        Ignore        
    }
}
