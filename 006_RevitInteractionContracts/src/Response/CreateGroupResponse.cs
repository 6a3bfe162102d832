using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.Response
{
    /// <summary>
    /// The answer to one CreateGroupRequest: the created group.
    /// </summary>
    public class CreateGroupResponse
    {
        public CW_GroupLight Group { get; set; }
    }
}
