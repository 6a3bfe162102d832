/*
 * Circuit kinds numbered 0 to 2, with Circuit as the zero default.
 */
namespace RevitInteractionContracts.Enums
{
    public enum CW_CircuitType
    {
        Circuit = 0,
        Spare = 1,
        Space = 2
    }
}
