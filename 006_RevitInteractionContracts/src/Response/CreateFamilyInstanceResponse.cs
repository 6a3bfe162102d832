using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.Response
{
    /// <summary>
    /// The answer to one CreateFamilyInstanceRequest: the created instance.
    /// </summary>
    public class CreateFamilyInstanceResponse
    {
        public CW_FamilyInstanceLight FamilyInstance { get; set; }
    }
}
