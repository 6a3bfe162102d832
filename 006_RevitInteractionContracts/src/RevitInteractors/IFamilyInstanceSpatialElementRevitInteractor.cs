/*
 * Contract listing light family instances for a spatial element's unique id; familySymbolIds
 * defaults to null, so callers may omit it.
 */
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IFamilyInstanceSpatialElementRevitInteractor
    {
        IEnumerable<CW_FamilyInstanceLight> Get(string documentTitle, string spatialUniqueId, IEnumerable<int> familySymbolIds = null);
    }
}
