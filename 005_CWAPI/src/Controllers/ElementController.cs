/*
 * Exposes element queries, moves and deletes by forwarding each call to the injected element
 * service. Overloads differ only in how they shape arguments: integer ids are turned into strings,
 * single items are wrapped in one-element lists, and single-result methods take the first item of
 * the returned sequence, giving null when it is empty. Whole-document queries pass an empty id in
 * place of a specific one. No state is kept besides the service reference.
 */
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using CW_Revit.Models.Elements;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace CW_API.Controllers
{
    public class ElementController : IElementController
    {
        /// <summary>
        /// Set once by the constructor; every method delegates to it, so a null service makes each
        /// call throw a NullReferenceException.
        /// </summary>
        private readonly IElementService m_elementService;

        public ElementController(IElementService elementService)
        {
            m_elementService = elementService;
        }

        public async Task<CW_Element> Get(string documentTitle, string uniqueId)
        {
            // The service answers id lookups with a sequence; FirstOrDefault keeps the first match
            // and yields null if nothing matched.
            return (await m_elementService.GetAsync(documentTitle, uniqueId)).FirstOrDefault();
        }

        public async Task<CW_Element> Get(string documentTitle, int id)
        {
            // Unlike the string overload, this calls the service's integer-id overload, which
            // already returns a single element, so no FirstOrDefault is needed.
            return await m_elementService.GetAsync(documentTitle, id);
        }

        public async Task<CW_ElementLight> GetLight(string documentTitle, string id)
        {
            return (await m_elementService.GetLightAsync(documentTitle, id)).FirstOrDefault();
        }

        public async Task<CW_ElementLight> GetLight(string documentTitle, int id)
        {
            // The integer id goes to the same string-keyed lookup as the string overload; for
            // example 42 becomes "42".
            return (await m_elementService.GetLightAsync(documentTitle, id.ToString())).FirstOrDefault();
        }

        public async Task<CW_ElementMinimal> GetMinimal(string documentTitle, string id)
        {
            return (await m_elementService.GetMinimalAsync(documentTitle, id)).FirstOrDefault();
        }

        public async Task<CW_ElementMinimal> GetMinimal(string documentTitle, int id)
        {
            return
                (
                    await m_elementService.GetMinimalAsync(documentTitle, id.ToString())
                ).FirstOrDefault();
        }

        public async Task<IEnumerable<CW_ElementMinimal>> GetMinimal(string documentTitle)
        {
            // An empty id is passed in place of a specific one, and the service's whole sequence
            // is returned as is.
            return await m_elementService.GetMinimalAsync(documentTitle, string.Empty);
        }

        public async Task<IEnumerable<CW_ElementLight>> GetLight(string documentTitle)
        {
            return await m_elementService.GetLightAsync(documentTitle, string.Empty);
        }

        public async Task<IEnumerable<CW_Element>> Get(string documentTitle)
        {
            return await m_elementService.GetAsync(documentTitle, string.Empty);
        }

        public async Task<IEnumerable<MoveElementResponse>> Move(IEnumerable<MoveElementRequest> requests)
        {
            return await m_elementService.MoveAsync(requests);
        }

        public async Task<MoveElementResponse> Move(MoveElementRequest request)
        {
            // Wrapping the one request in a list reuses the batch move; the first response is
            // returned, or null if none came back.
            return (await m_elementService.MoveAsync(new List<MoveElementRequest> {request})).FirstOrDefault();
        }

        public async Task Delete(string uniqueId)
        {
            // Deletes take no document title; the element is identified only by the id carried in
            // the request.
            var req = new DeleteElementRequest
            {
                ElementId = uniqueId
            };
            await m_elementService.DeleteAsync(new List<DeleteElementRequest> {req});
        }

        public async Task Delete(int id)
        {
            // The integer id is stored as its decimal string, so 1234 becomes "1234", matching the
            // string overload.
            var req = new DeleteElementRequest
            {
                ElementId = id.ToString()
            };
            await m_elementService.DeleteAsync(new List<DeleteElementRequest> {req});
        }

        public async Task Delete(DeleteElementRequest request)
        {
            // A single request is wrapped in a list so every delete overload ends in the same
            // batch call.
            await m_elementService.DeleteAsync(new List<DeleteElementRequest> {request});
        }

        public async Task Delete(IEnumerable<DeleteElementRequest> requests)
        {
            await m_elementService.DeleteAsync(requests);
        }

        public async Task<IEnumerable<CW_ElementLight>> GetIntersectingElements(
            string documentTitle, string intersectingElementUniqueId)
        {
            // Intersection, type, location, filtering and worksharing queries are passed straight
            // through with no reshaping of their arguments.
            return await m_elementService.GetIntersectingElementsAsync(documentTitle, intersectingElementUniqueId);
        }

        public async Task<CW_ElementLight> GetElementType(string documentTitle, string instanceId)
        {
            return await m_elementService.GetElementTypeAsync(documentTitle, instanceId);
        }

        public async Task<CW_Location> GetElementLocation(string documentTitle, string id)
        {
            return await m_elementService.GetElementLocationAsync(documentTitle, id);
        }

        public async Task<IEnumerable<CW_ElementLight>> GetElementsInCategories(
            IEnumerable<string> documentTitles, IEnumerable<string> categories, bool inverted = false)
        {
            return await m_elementService.GetElementsInCategoriesAsync(documentTitles, categories, inverted);
        }

        public async Task<IEnumerable<CW_ElementLight>> GetElementsInCategories(
            string documentTitle, IEnumerable<string> categories,
            bool inverted = false)
        {
            // The category overloads all normalise to two lists, wrapping a lone title or
            // category, and pass inverted through unchanged.
            return await m_elementService.GetElementsInCategoriesAsync(new List<string> {documentTitle}, categories,
                inverted);
        }

        public async Task<IEnumerable<CW_ElementLight>> GetElementsInCategories(string documentTitle, string category,
            bool inverted = false)
        {
            return await m_elementService.GetElementsInCategoriesAsync(new List<string> {documentTitle},
                new List<string> {category}, inverted);
        }

        public async Task<IEnumerable<CW_ElementLight>> GetElementsInCategories(
            IEnumerable<string> documentTitles, string category, bool inverted = false)
        {
            return await m_elementService.GetElementsInCategoriesAsync(documentTitles, new List<string> {category},
                inverted);
        }

        public async Task<IEnumerable<CW_ElementMinimal>> FilterElementsByCategoryTypes(string documentTitle,
            IEnumerable<string> elementIds, IEnumerable<CW_CategoryType> categoryTypes)
        {
            return await m_elementService.FilterElementsByCategoryTypesAsync(documentTitle, elementIds, categoryTypes);
        }

        public async Task<IEnumerable<WorksharingStatusResponse>> GetWorksharingStatus(string documentTitle,
            IEnumerable<string> elementIds)
        {
            // This service method lacks the Async suffix but returns a task and is awaited like
            // the others.
            return await m_elementService.GetWorksharingStatus(documentTitle, elementIds);
        }
    }
}
