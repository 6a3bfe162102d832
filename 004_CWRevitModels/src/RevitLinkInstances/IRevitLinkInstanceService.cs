using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Models;

namespace CW_Revit.Models.RevitLinkInstances
{
    /// <summary>
    /// Contract for reading link instances from a named document by unique id.
    /// </summary>
    public interface IRevitLinkInstanceService
    {
        Task<IEnumerable<CW_RevitLinkInstance>> GetAsync(string documentTitle, string uniqueId);
    }
}
