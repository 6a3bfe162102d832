/*
 * Declares the contract for reading, copying and setting element parameters in Revit documents,
 * using CW_ model and enum types rather than Revit API objects. Documents are chosen by title and
 * elements by string id or unique id, and the batch members take request collections; only
 * SetParameters returns per-request responses.
 */
using RevitInteractionContracts.Response;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using System.Collections.Generic;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IParameterRevitInteractor
    {
        /// <summary>
        /// Unlike most members here, this takes no document title, so the target document is up to
        /// the implementation.
        /// </summary>
        void SetParameter(string parameterName, string elementId, string value);
        CW_Parameter GetParameter(string documentTitle, string ownerUniqueId, CW_Definition cwDefinition);
        CW_Parameter GetParameter(string documentTitle, string parameterName);
        IEnumerable<CW_Parameter> GetParameterVariations(string documentTitle, int id, IEnumerable<string> categoryNames);
        CW_Parameter GetParameter(string documentTitle, string ownerUniqueId, string name);
        void ParameterCopy(string fromElementDocumentTitle, string fromElementUniqueId, string fromParameterName, string toElementUniqueId, string toParameterName);
        IEnumerable<CW_Parameter> GetElementParameters(string documentTitle, string elementId);
        IEnumerable<CW_Parameter> GetSymbolInstanceParameters(string documentTitle, string symbolId);
        CW_StorageType GetBuiltInParameterStorageType(CW_BuiltInParameter builtInParameter);
        /// <summary>
        /// Same signature as the int-id overload except that the id is passed as a string.
        /// </summary>
        IEnumerable<CW_Parameter> GetParameterVariations(string documentTitle, string id, IEnumerable<string> categoryNames);
        void ParameterCopy(IEnumerable<CopyParameterRequest> requests);
        IEnumerable<SetParameterResponse> SetParameters(IEnumerable<SetParameterRequest> requests);
    }
}
