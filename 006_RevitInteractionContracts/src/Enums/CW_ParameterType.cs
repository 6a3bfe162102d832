/*
 * Parameter kinds held by IFilter.Type; implicit numbering makes TypeParameter the zero default.
 */
namespace RevitInteractionContracts.Enums
{
    public enum CW_ParameterType
    {
        TypeParameter,
        InstanceParameter,
        BuiltInParameter
    }
}
