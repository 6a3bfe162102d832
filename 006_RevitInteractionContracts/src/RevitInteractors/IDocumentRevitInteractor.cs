/*
 * Contract returning document models for a title, as a sequence rather than a single item.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IDocumentRevitInteractor
    {
        IEnumerable<CW_Document> Get(string documentTitle);
    }
}
