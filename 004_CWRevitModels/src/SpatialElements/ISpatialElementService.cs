/*
 * Contract for rooms and spaces of a named document. It reads them as light or minimal models and
 * lists the parameters of spaces or of rooms. It also reads an element's space or room number and
 * narrows a set of element ids to those matching a given number.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.MinimalModels;

namespace CW_Revit.Models.SpatialElements
{
    public interface ISpatialElementService
    {
        Task<IEnumerable<CW_SpatialElementLight>> GetAsync(string documentTitle, string uniqueId);

        Task<IEnumerable<CW_Parameter>> GetSpaceParametersAsync(string documentTitle);

        Task<IEnumerable<CW_Parameter>> GetRoomParametersAsync(string documentTitle);

        /// <summary>
        /// Returns ids as strings, not element models, so the result can feed other id-based calls;
        /// the room variant below has the same shape.
        /// </summary>
        Task<IEnumerable<string>> FilterElementBySpaceNumberAsync(string documentTitle, IEnumerable<string> elementIds, string number);

        Task<IEnumerable<string>> FilterElementByRoomNumberAsync(string documentTitle, IEnumerable<string> elementIds, string number);

        Task<string> GetElementSpaceNumberAsync(string documentTitle, string elementId);

        Task<string> GetElementRoomNumberAsync(string documentTitle, string elementId);

        /// <summary>
        /// An empty uniqueId asks for every room and space of the document.
        /// </summary>
        Task<IEnumerable<CW_SpatialElementMinimal>> GetMinimalAsync(string documentTitle, string uniqueId);
    }
}
