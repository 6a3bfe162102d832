/*
 * Declares the async lookup of light assembly type models by document title and type id.
 */
using RevitInteractionContracts.LightModels;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.AssemblyTypes
{
    public interface IAssemblyTypeService
    {
        Task<IEnumerable<CW_AssemblyTypeLight>> GetLightAsync(string documentTitle, string typeId);
    }
}
