/*
 * Minimal spatial element that adds a Number string to the identity fields of CW_ElementMinimal.
 */
namespace RevitInteractionContracts.MinimalModels
{
#pragma warning disable CS0612 // Type or member is obsolete
    public class CW_SpatialElementMinimal : CW_ElementMinimal
    {
        public string Number { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
