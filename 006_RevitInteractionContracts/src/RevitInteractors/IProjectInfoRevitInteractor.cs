/*
 * Contract for fetching a document's project information as CW_ProjectInfo, chosen by document
 * title.
 */
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IProjectInfoRevitInteractor
    {
        CW_ProjectInfo Get(string documentTitle);
    }
}
