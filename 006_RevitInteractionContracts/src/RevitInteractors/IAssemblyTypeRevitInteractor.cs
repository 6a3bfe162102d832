/*
 * Contract fetching light assembly type models from a document named by title, selected by a type
 * id string.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IAssemblyTypeRevitInteractor
    {
        IEnumerable<CW_AssemblyTypeLight> GetLight(string documentTitle, string typeId);
    }
}
