/*
 * Contract for reading, moving and deleting elements and querying their location, type, link
 * types, intersections and worksharing status. Most methods take a document title and an id, but
 * Delete and Move take only an id.
 */
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IElementRevitInteractor
    {
        IEnumerable<CW_Element> Get(string documentTitle, string uniqueId);
        IEnumerable<CW_ElementLight> GetLight(string documentTitle, string uniqueId);
        /// <summary>
        /// Argument order here is id then title, reversed from the other methods.
        /// </summary>
        CW_Element GetElementById(int id, string documentTitle);
        IList<CW_RevitLinkType> GetRevitLinkTypes(string documentTitle);
        void Delete(string id);
        CW_ElementLight Move(string uniqueId, CW_LocationPoint location);
        IEnumerable<CW_ElementLight> GetIntersectingElements(string documentTitle, string instersectingUniqueId);
        CW_Location GetElementLocation(string documentTitle, string id);
        CW_ElementLight GetElementType(string documentTitle, string instanceId);
        /// <summary>
        /// Takes several element ids at once rather than one.
        /// </summary>
        IEnumerable<WorksharingStatusResponse> GetWorksharingStatus(string documentTitle, IEnumerable<string> elementIds);
    }
}
