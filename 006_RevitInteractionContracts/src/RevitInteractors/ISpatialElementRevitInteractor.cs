/*
 * Contract for querying rooms and spaces in a document chosen by title. It returns them in light
 * or minimal model form, lists room and space parameters, and reads or filters elements by room or
 * space number.
 */
using System.Collections.Generic;

using RevitInteractionContracts.Models;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface ISpatialElementRevitInteractor
    {
        IEnumerable<CW_SpatialElementLight> Get(string documentTitle, string uniqueId);
        /// <summary>
        /// Takes the same arguments as Get and differs only in the model type it returns.
        /// </summary>
        IEnumerable<CW_SpatialElementMinimal> GetMinimal(string documentTitle, string uniqueId);
        IEnumerable<CW_Parameter> GetSpaceParameters(string documentTitle);
        IEnumerable<CW_Parameter> GetRoomParameters(string documentTitle);
        /// <summary>
        /// Takes element ids and a number as strings and returns a sequence of string ids.
        /// </summary>
        IEnumerable<string> FilterElementBySpaceNumber(string documentTitle, IEnumerable<string> elementIds, string number);
        IEnumerable<string> FilterElementByRoomNumber(string documentTitle, IEnumerable<string> elementIds, string number);
        string GetElementSpaceNumber(string documentTitle, string elementId);
        string GetElementRoomNumber(string documentTitle, string elementId);
    }
}
