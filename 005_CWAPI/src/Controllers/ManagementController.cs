/*
 * Passes two work-control commands straight to one injected management service and awaits them:
 * clearing a work queue, and a sync with save, compact and comment options.
 */
using CW_Revit.Models.Management;
using RevitInteractionContracts.Controllers;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class ManagementController : IManagementController
    {
        private readonly IManagementService m_managementService;
        public ManagementController(IManagementService managementService)
        {
            m_managementService = managementService;
        }

        public async Task ClearWorkQueue()
        {
            await m_managementService.ClearWorkQueue();
        }

        public async Task Sync(bool saveBeforeSync, bool saveAfterSync, bool compact, string comment)
        {
            // The flags and comment are forwarded in the same order and are not checked here.
            await m_managementService.SyncAsync(saveBeforeSync, saveAfterSync, compact, comment);
        }
    }
}
