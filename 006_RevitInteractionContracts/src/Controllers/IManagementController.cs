using System.Threading.Tasks;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of ManagementController.
    /// </summary>
    public interface IManagementController
    {
        Task ClearWorkQueue();
        Task Sync(bool saveBeforeSync, bool saveAfterSync, bool compact, string comment);
    }
}
