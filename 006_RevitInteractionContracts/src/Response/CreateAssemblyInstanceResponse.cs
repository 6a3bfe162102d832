using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.Response
{
    /// <summary>
    /// The answer to one CreateAssemblyInstanceRequest: the created instance.
    /// </summary>
    public class CreateAssemblyInstanceResponse
    {
        public CW_AssemblyInstanceLight AssemblyInstance { get; set; }
    }
}
