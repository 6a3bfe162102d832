/*
 * Contract for getting Revit link instances from a document by title and id, returned as a
 * sequence rather than a single instance.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IRevitLinkInstanceRevitInteractor
    {
        IEnumerable<CW_RevitLinkInstance> Get(string documentTitle, string id);
    }
}
