/*
 * Contract for synchronising with save, compact and comment options, and for clearing a work
 * queue.
 */
using System.Threading.Tasks;

namespace CW_Revit.Models.Management
{
    public interface IManagementService
    {
        Task SyncAsync(bool saveBeforeSync, bool saveAfterSync, bool compact, string comment);
        Task ClearWorkQueue();
    }
}
