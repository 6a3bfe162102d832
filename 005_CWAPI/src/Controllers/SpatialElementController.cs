/*
 * Forwards spatial element queries for a document, named by its title, to an injected
 * ISpatialElementService and returns the awaited results. Collection methods pass an empty string
 * in place of a unique id, while single-element overloads pass the caller's id and keep only the
 * first result.
 */
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using CW_Revit.Models.SpatialElements;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;

namespace CW_API.Controllers
{
    public class SpatialElementController : ISpatialElementController
    {
        /// <summary>
        /// The controller's only state; each method makes one awaited call on it.
        /// </summary>
        private readonly ISpatialElementService m_spatialElementService;
        public SpatialElementController(ISpatialElementService spatialElementService)
        {
            m_spatialElementService = spatialElementService;
        }

        public async Task<IEnumerable<CW_SpatialElementLight>> Get(string documentTitle)
        {
            // An empty unique id is what this controller sends for the whole-document list; the
            // single-element overload uses the same service call with a real id.
            var result = await m_spatialElementService.GetAsync(documentTitle, string.Empty);
            return result;
        }

        public async Task<CW_SpatialElementLight> Get(string documentTitle, string uniqueId)
        {
            var result = await m_spatialElementService.GetAsync(documentTitle, uniqueId);
            // FirstOrDefault returns null when the service yields nothing and drops any results
            // after the first.
            return result.FirstOrDefault();
        }

        public async Task<IEnumerable<CW_SpatialElementMinimal>> GetMinimal(string documentTitle)
        {
            var result = await m_spatialElementService.GetMinimalAsync(documentTitle, string.Empty);
            return result;
        }

        public async Task<CW_SpatialElementMinimal> GetMinimal(string documentTitle, string uniqueId)
        {
            var result = await m_spatialElementService.GetMinimalAsync(documentTitle, uniqueId);
            // Same selection as Get: null for no match, otherwise the first item.
            return result.FirstOrDefault();
        }

        public async Task<IEnumerable<CW_Parameter>> GetSpaceParameters(string documentTitle)
        {
            var result = await m_spatialElementService.GetSpaceParametersAsync(documentTitle);

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetRoomParameters(string documentTitle)
        {
            var result = await m_spatialElementService.GetRoomParametersAsync(documentTitle);

            return result;
        }

        public async Task<IEnumerable<string>> FilterElementBySpaceNumber(string documentTitle, IEnumerable<string> elementIds, string number)
        {
            // elementIds and number are passed through unchanged, and the returned ids come
            // straight from the service.
            var result = await m_spatialElementService.FilterElementBySpaceNumberAsync(documentTitle, elementIds, number);

            return result;
        }

        public async Task<IEnumerable<string>> FilterElementByRoomNumber(string documentTitle, IEnumerable<string> elementIds, string number)
        {
            var result = await m_spatialElementService.FilterElementByRoomNumberAsync(documentTitle, elementIds, number);

            return result;
        }

        public async Task<string> GetElementRoomNumber(string documentTitle, string elementId)
        {
            // Room and space lookups are separate service calls with the same argument shape.
            var result = await m_spatialElementService.GetElementRoomNumberAsync(documentTitle, elementId);

            return result;
        }

        public async Task<string> GetElementSpaceNumber(string documentTitle, string elementId)
        {
            var result = await m_spatialElementService.GetElementSpaceNumberAsync(documentTitle, elementId);

            return result;
        }
    }
}
