/*
 * Contract for reading group types of a named document as light models by id.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;

namespace CW_Revit.Models.GroupTypes
{
    public interface IGroupTypeService
    {
        Task<IEnumerable<CW_GroupTypeLight>> GetLightAsync(string documentTitle, string id);
    }
}
