/*
 * Contract listing light MEP system models for an element id in a titled document.
 */
using RevitInteractionContracts.LightModels;
using System.Collections.Generic;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IMEPSystemRevitInteractor
    {
        IEnumerable<CW_MEPSystemLight> GetElementSystemsLight(string documentTitle, string id);
    }
}
