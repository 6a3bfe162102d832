/*
 * Contract for reading family instances of a named document, either by unique id or by a set of
 * symbol unique ids, and for creating instances from a batch of requests. Reads come back as one
 * of three models: CW_FamilyInstance, CW_FamilyInstanceLight or CW_FamilyInstanceMinimal.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.MinimalModels;
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace CW_Revit.Models.FamilyInstances
{
    public interface IFamilyInstanceService
    {
        Task<IEnumerable<CW_FamilyInstance>> GetAsync(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_FamilyInstance>> GetBySymbolIdAsync(string documentTitle, IEnumerable<string> symbolUniqueIds);
        Task<IEnumerable<CW_FamilyInstanceLight>> GetBySymbolIdLightAsync(string documentTitle, IEnumerable<string> symbolUniqueIds);
        /// <summary>
        /// Takes many requests in one call and returns a sequence of responses, so callers can
        /// batch creation rather than issuing one call per instance.
        /// </summary>
        Task<IEnumerable<CreateFamilyInstanceResponse>> PostAsync(IEnumerable<CreateFamilyInstanceRequest> requests);

        Task<IEnumerable<CW_FamilyInstanceLight>> GetLightAsync(string documentTitle, string uniqueId);
        Task<IEnumerable<CW_FamilyInstanceMinimal>> GetBySymbolIdMinimalAsync(string documentTitle, IEnumerable<string> symbolUniqueIds);
    }
}
