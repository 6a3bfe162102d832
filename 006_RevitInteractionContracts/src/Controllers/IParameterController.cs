using System;
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of ParameterController.
    /// </summary>
    public interface IParameterController
    {
        Task<IEnumerable<SetParameterResponse>> Set(CW_Parameter parameter, string value);
        Task<IEnumerable<SetParameterResponse>> Set(string parameterId, string ownerId, string value);
        Task<IEnumerable<SetParameterResponse>> Set(SetParameterRequest setParameterRequest);
        Task<IEnumerable<SetParameterResponse>> Set(IEnumerable<SetParameterRequest> setParameterRequests);
        Task<CW_Parameter> Get(string documentTitle, string ownerId, CW_Definition definition);
        Task<CW_Parameter> Get(string documentTitle, string ownerId, string name);
        Task<CW_Parameter> Get(string documentTitle, string ownerId, int id);
        Task<CW_Parameter> Get(string documentTitle, string ownerId, Guid guid);
        Task<CW_Parameter> Get(string documentTitle, string ownerId, CW_BuiltInParameter builtInParameter);
        Task<CW_Parameter> Get(string documentTitle, string parameterName);
        Task<IEnumerable<CW_Parameter>> GetParameterVariations(string documentTitle, int parameterId);
        Task<IEnumerable<CW_Parameter>> GetParameterVariations(string documentTitle, int parameterId, IEnumerable<string> categoryNames);
        Task<IEnumerable<CW_Parameter>> GetParameterVariations(string documentTitle, Guid parameterId);
        Task<IEnumerable<CW_Parameter>> GetParameterVariations(string documentTitle, Guid parameterId, IEnumerable<string> categoryNames);
        Task<IEnumerable<CW_Parameter>> GetParameterVariations(string documentTitle, CW_BuiltInParameter parameterId);
        Task<IEnumerable<CW_Parameter>> GetParameterVariations(string documentTitle, CW_BuiltInParameter parameterId, IEnumerable<string> categoryNames);
        Task CopyParameters(CopyParameterRequest request);
        Task CopyParameters(IEnumerable<CopyParameterRequest> requests);
        Task<IEnumerable<CW_Parameter>> GetElementParameters(string documentTitle, string elementId);
        Task<IEnumerable<CW_Parameter>> GetElementParameters(string documentTitle, int elementId);
        Task<IEnumerable<CW_Parameter>> GetSymbolInstanceParameters(string documentTitle, string symbolUniqueId);
        Task<IEnumerable<CW_Parameter>> GetSymbolInstanceParameters(string documentTitle, int symbolId);
        Task<CW_StorageType> GetBuiltInParameterStorageType(CW_BuiltInParameter builtInParameter);
    }
}
