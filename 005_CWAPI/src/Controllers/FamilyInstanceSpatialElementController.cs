/*
 * Answers family-instance queries for one spatial element by forwarding each call to a single
 * injected service and awaiting its sequence unchanged. The service is set once in the constructor
 * and never replaced, so both overloads share it.
 */
using CW_Revit.Models.FamilyInstanceSpatialElements;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_API.Controllers
{
    public class FamilyInstanceSpatialElementController : IFamilyInstanceSpatialElementController
    {
        private readonly IFamilyInstanceSpatialElementService m_familyInstanceSpatialElementService;

        public FamilyInstanceSpatialElementController(IFamilyInstanceSpatialElementService familyInstanceSpatialElementService)
        {
            m_familyInstanceSpatialElementService = familyInstanceSpatialElementService;
        }

        public async Task<IEnumerable<CW_FamilyInstanceLight>> Get(string documentTitle, string spatialUniqueId)
        {
            return await m_familyInstanceSpatialElementService.GetAsync(documentTitle, spatialUniqueId);
        }

        /// <summary>
        /// Works like the two-argument Get but also passes familySymbolIds through as given,
        /// leaving any narrowing and any empty or null list to the service.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstanceLight>> Get(string documentTitle, string spatialUniqueId, IEnumerable<int> familySymbolIds)
        {
            return await m_familyInstanceSpatialElementService.GetAsync(documentTitle, spatialUniqueId, familySymbolIds);
        }
    }
}
