/*
 * Contract fetching light group type models from a titled document by id string.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IGroupTypeRevitInteractor
    {
        IEnumerable<CW_GroupTypeLight> GetLight(string documentTitle, string id);
    }
}
