/*
 * Contract finding categories across several documents by id or name, optionally only those
 * holding elements, limited to the given category types.
 */
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using System.Collections.Generic;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface ICategoryRevitInteractor
    {
        IEnumerable<CW_Category> Get(IEnumerable<string> documentTitles, string idOrName, bool mustContainElements, IEnumerable<CW_CategoryType> categoryTypes);
    }
}
