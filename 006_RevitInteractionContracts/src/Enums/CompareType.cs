/*
 * Comparison methods for IFilter.CompareMethod; Equals is zero and so is the default when nothing
 * is set.
 */
namespace RevitInteractionContracts.Enums
{
    public enum CompareType
    {
        Equals,
        DoesNotEqual,
        BeginsWith,
        Contains,
        EndsWith,
        Greater,
        GreaterOrEqual,
        Less,
        LessOrEqual
    }
}
