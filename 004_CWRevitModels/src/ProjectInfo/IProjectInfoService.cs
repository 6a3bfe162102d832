using RevitInteractionContracts.Models;
using System.Threading.Tasks;

namespace CW_Revit.Models.ProjectInfo
{
    /// <summary>
    /// Contract for reading the project information of a named document.
    /// </summary>
    public interface IProjectInfoService
    {
        Task<CW_ProjectInfo> GetAsync(string documentTitle);
    }
}
