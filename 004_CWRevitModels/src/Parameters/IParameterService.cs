/*
 * Contract for reading and writing parameters of named documents. Parameters are set and copied
 * through batches of requests. A single parameter is read by name, by owner and definition, or by
 * owner and name. An element's parameters, or those of a symbol's instances, are read all at once.
 */
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.Parameters
{
    public interface IParameterService
    {
        Task<IEnumerable<SetParameterResponse>> SetParametersAsync(IEnumerable<SetParameterRequest> setParameterRequests);
        Task<CW_Parameter> GetParameterAsync(string documentTitle, string parameterName);
        Task<CW_Parameter> GetParameterAsync(string documentTitle, string ownerUniqueId, CW_Definition cwDefinition);
        Task<IEnumerable<CW_Parameter>> GetParameterVariationsAsync(string documentTitle, string parameterId, IEnumerable<string> categoryNames);
        Task ParameterCopyAsync(IEnumerable<CopyParameterRequest> requests);
        Task<IEnumerable<CW_Parameter>> GetElementParametersAsync(string documentTitle, string elementId);
        Task<CW_Parameter> GetParameterAsync(string documentTitle, string ownerId, string name);
        Task<IEnumerable<CW_Parameter>> GetSymbolInstanceParametersAsync(string documentTitle, string symbolId);
        /// <summary>
        /// Takes no document title: it maps a CW_BuiltInParameter to its CW_StorageType.
        /// </summary>
        Task<CW_StorageType> GetBuiltInParameterStorageTypeAsync(CW_BuiltInParameter builtInParameter);
    }
}
