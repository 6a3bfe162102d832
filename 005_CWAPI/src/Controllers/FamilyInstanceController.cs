/*
 * Serves family instance lookups and creation by forwarding to the injected family instance
 * service. Lookups come in full, light and minimal forms, keyed by an element unique id or by
 * symbol ids; every symbol overload, whether given ints or strings, one value or many, ends in a
 * sequence of strings, so integer and unique ids share one service parameter. Single-result
 * methods take the first item of the service's sequence and return null when it is empty. Creation
 * wraps a lone request in a list so one batch call handles both forms.
 */
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using CW_Revit.Models.FamilyInstances;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace CW_API.Controllers
{
    /// <summary>
    ///     Manages requests to get, query and create revit family instances.
    /// </summary>
    public class FamilyInstanceController : IFamilyInstanceController
    {
        /// <summary>
        /// Assigned once in the constructor; all methods delegate to it and hold no other state.
        /// </summary>
        private readonly IFamilyInstanceService m_familyInstanceService;

        public FamilyInstanceController(IFamilyInstanceService familyInstanceService)
        {
            m_familyInstanceService = familyInstanceService;
        }

        public async Task<CW_FamilyInstance> Get(string documentTitle, string uniqueId)
        {
            // FirstOrDefault picks the first instance the service returns for this unique id, or
            // null if none.
            return (await m_familyInstanceService.GetAsync(documentTitle, uniqueId)).FirstOrDefault();
        }

        public async Task<IEnumerable<CW_FamilyInstance>> Get(string documentTitle)
        {
            // An empty id is sent instead of a unique id, and the service's sequence is returned
            // unchanged.
            return await m_familyInstanceService.GetAsync(documentTitle, "");
        }

        public async Task<CW_FamilyInstanceLight> GetLight(string documentTitle, string uniqueId)
        {
            return (await m_familyInstanceService.GetLightAsync(documentTitle, uniqueId)).FirstOrDefault();
        }

        /// <summary>
        /// Light counterpart of the whole-document Get, also sending an empty id.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetLight(string documentTitle)
        {
            return await m_familyInstanceService.GetLightAsync(documentTitle, "");
        }


        public async Task<IEnumerable<CW_FamilyInstance>> GetBySymbolId(string documentTitle,
            IEnumerable<int> symbolIds)
        {
            // Each int is converted in input order, so [12, 40] becomes ["12", "40"]; an empty
            // input sends an empty list.
            var ids = new List<string>();

            foreach (var symbolId in symbolIds)
            {
                ids.Add(symbolId.ToString());
            }

            var model =
                await
                    m_familyInstanceService.GetBySymbolIdAsync(documentTitle, ids);

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstance>> GetBySymbolId(string documentTitle, int symbolId)
        {
            // A lone integer symbol id becomes a one-element list of its string form.
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdAsync(documentTitle, new List<string> {symbolId.ToString()});

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstance>> GetBySymbolId(string documentTitle,
            IEnumerable<string> symbolUniqueIds)
        {
            // The caller's sequence is handed on as is, without being copied or enumerated here.
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdAsync(documentTitle,
                        symbolUniqueIds);

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstance>> GetBySymbolId(string documentTitle, string symbolUniqueId)
        {
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdAsync(documentTitle, new List<string> {symbolUniqueId});

            return model;
        }

        /// <summary>
        /// The light and minimal variants below repeat the four symbol-id overloads above,
        /// differing only in which service method they call and the model they return.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLight(string documentTitle,
            IEnumerable<string> symbolUniqueIds)
        {
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdLightAsync(documentTitle,
                        symbolUniqueIds);

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLight(string documentTitle,
            string symbolUniqueId)
        {
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdLightAsync(documentTitle,
                        new List<string> {symbolUniqueId});

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLight(string documentTitle,
            IEnumerable<int> symbolIds)
        {
            // Same int-to-string conversion as GetBySymbolId, feeding the light lookup.
            var ids = new List<string>();

            foreach (var symbolId in symbolIds)
            {
                ids.Add(symbolId.ToString());
            }

            var model =
                await
                    m_familyInstanceService.GetBySymbolIdLightAsync(documentTitle, ids);

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLight(string documentTitle, int symbolId)
        {
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdLightAsync(documentTitle,
                        new List<string> {symbolId.ToString()});

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimal(string documentTitle,
            IEnumerable<string> symbolUniqueIds)
        {
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdMinimalAsync(documentTitle,
                        symbolUniqueIds);

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimal(string documentTitle,
            string symbolUniqueId)
        {
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdMinimalAsync(documentTitle,
                        new List<string> {symbolUniqueId});

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimal(string documentTitle,
            IEnumerable<int> symbolIds)
        {
            // Same conversion again; for example [3] becomes ["3"] for the minimal lookup.
            var ids = new List<string>();

            foreach (var symbolId in symbolIds)
            {
                ids.Add(symbolId.ToString());
            }

            var model =
                await
                    m_familyInstanceService.GetBySymbolIdMinimalAsync(documentTitle, ids);

            return model;
        }

        public async Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimal(string documentTitle,
            int symbolId)
        {
            var model =
                await
                    m_familyInstanceService.GetBySymbolIdMinimalAsync(documentTitle,
                        new List<string> {symbolId.ToString()});

            return model;
        }

        public async Task<CreateFamilyInstanceResponse> Post(
            CreateFamilyInstanceRequest request)
        {
            // The single request goes through the batch call as a one-element list.
            var response =
                await
                    m_familyInstanceService.PostAsync(
                        new List<CreateFamilyInstanceRequest> {request});

            // Returns the first response, or null if the service returned none.
            return response.FirstOrDefault();
        }

        public async Task<IEnumerable<CreateFamilyInstanceResponse>> Post(
            IEnumerable<CreateFamilyInstanceRequest> requests)
        {
            // The batch form forwards the caller's requests and returns every response the service
            // gives.
            var response =
                await
                    m_familyInstanceService.PostAsync(requests);

            return response;
        }
    }
}
