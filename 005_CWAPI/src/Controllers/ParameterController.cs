/*
 * Exposes parameter read, write and copy operations as thin async wrappers over one injected
 * IParameterService. Each overload reshapes its arguments into the form the service takes: single
 * write or copy requests become one-item lists, numeric ids, Guids and cast built-in enum values
 * become strings, and an absent category filter becomes null. Results are awaited and returned
 * unchanged, with no caching or validation here. Besides the service reference the controller
 * keeps no state, so its methods can be called in any order.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;
using CW_Revit.Models.Parameters;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;

namespace CW_API.Controllers
{
    public class ParameterController : IParameterController
    {
        #region Fields

        /// <summary>
        /// Set once by the constructor and read-only afterwards; every method awaits exactly one
        /// call on it.
        /// </summary>
        private readonly IParameterService m_parameterService;

        #endregion


        #region Constructor

        public ParameterController(IParameterService parameterService)
        {
            m_parameterService = parameterService;
        }

        #endregion


        #region Methods

        public async Task<IEnumerable<SetParameterResponse>> Set(
            CW_Parameter parameter, string value)
        {
            // Builds a one-item batch from the parameter itself: the owner id is copied as is and
            // the parameter id is sent as its integer text, so an id of 1234 goes out as "1234".
            var result = await m_parameterService.SetParametersAsync(
                new List<SetParameterRequest>
                {
                    new SetParameterRequest
                    {
                        ElementId = parameter.OwnerId,
                        ParameterId = parameter.Id.IntegerValue.ToString(),
                        Value = value
                    }
                });

            return result;
        }

        public async Task<IEnumerable<SetParameterResponse>> Set(
            string parameterId, string ownerId, string value)
        {
            // Same one-item batch as above, but the caller supplies both ids already as strings,
            // so nothing is converted.
            var result = await m_parameterService.SetParametersAsync(
                new List<SetParameterRequest>
                {
                    new SetParameterRequest
                    {
                        ElementId = ownerId,
                        ParameterId = parameterId,
                        Value = value
                    }
                });

            return result;
        }

        public async Task<IEnumerable<SetParameterResponse>> Set(
            SetParameterRequest setParameterRequest)
        {
            // The service takes only batches, so the caller's request object is put into a new
            // list as is.
            var result = await m_parameterService.SetParametersAsync(
                new List<SetParameterRequest>
                {
                    setParameterRequest
                });

            return result;
        }

        public async Task<IEnumerable<SetParameterResponse>> Set(
            IEnumerable<SetParameterRequest> setParameterRequests)
        {
            // The batch is forwarded as given, including an empty sequence; what comes back is
            // whatever the service returns for it.
            var result = await m_parameterService.SetParametersAsync(
                setParameterRequests);

            return result;
        }

        public async Task<CW_Parameter> Get(
            string documentTitle, string ownerId, CW_Definition definition)
        {
            var result = await m_parameterService.GetParameterAsync(
                documentTitle, ownerId, definition);

            return result;
        }

        public async Task<CW_Parameter> Get(
            string documentTitle, string ownerId, string name)
        {
            // The int and Guid overloads below call this same service overload, so the service
            // receives a name or an id only as text in the third argument.
            var result = await m_parameterService.GetParameterAsync(
                documentTitle, ownerId, name);

            return result;
        }

        public async Task<CW_Parameter> Get(
            string documentTitle, string ownerId, int id)
        {
            // An id of 42 is sent as "42", the same text a caller could pass to the name overload.
            var result = await m_parameterService.GetParameterAsync(
                documentTitle, ownerId, id.ToString());

            return result;
        }

        public async Task<CW_Parameter> Get(
            string documentTitle, string ownerId, Guid guid)
        {
            // Guid.ToString() with no format gives 32 hex digits in five hyphen-separated groups,
            // and that text is what the service receives.
            var result = await m_parameterService.GetParameterAsync(
                documentTitle, ownerId, guid.ToString());

            return result;
        }

        public async Task<CW_Parameter> Get(
            string documentTitle, string ownerId,
            CW_BuiltInParameter builtInParameter)
        {
            // Sends the numeric enum value, the built-in parameter's id, as GetParameterVariations does.
            var result = await m_parameterService.GetParameterAsync(
                documentTitle, ownerId, ((int)builtInParameter).ToString());

            return result;
        }
        
        
        public async Task<CW_Parameter> Get(
            string documentTitle, string parameterName)
        {
            // Unlike the other Get overloads this sends no owner id and uses a separate
            // two-argument service overload.
            var result = await m_parameterService.GetParameterAsync(
                documentTitle, parameterName);

            return result;
        }
        
        public async Task<IEnumerable<CW_Parameter>> GetParameterVariations(
            string documentTitle, int parameterId)
        {
            // Null as the category filter marks the unfiltered call, as in every overload here
            // without categoryNames; the id goes out as text, so 1001 becomes "1001".
            var result = await m_parameterService.GetParameterVariationsAsync(
                documentTitle, parameterId.ToString(), null);

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetParameterVariations(
            string documentTitle, int parameterId, IEnumerable<string> categoryNames)
        {
            var result = await m_parameterService.GetParameterVariationsAsync(
                documentTitle, parameterId.ToString(), categoryNames);

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetParameterVariations(
            string documentTitle, Guid parameterId)
        {
            // Guid ids travel through the same string argument as integer ids.
            var result = await m_parameterService.GetParameterVariationsAsync(
                documentTitle, parameterId.ToString(), null);

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetParameterVariations(
            string documentTitle, Guid parameterId, IEnumerable<string> categoryNames)
        {
            var result = await m_parameterService.GetParameterVariationsAsync(
                documentTitle, parameterId.ToString(), categoryNames);

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetParameterVariations(
            string documentTitle, CW_BuiltInParameter parameterId)
        {
            // Casting to int sends the numeric enum value, so the service gets the same id form as
            // the int overload.
            var result = await m_parameterService.GetParameterVariationsAsync(
                documentTitle, ((int)parameterId).ToString(), null);

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetParameterVariations(
            string documentTitle, CW_BuiltInParameter parameterId, IEnumerable<string> categoryNames)
        {
            // Same cast as the overload above, here with the caller's category filter passed
            // unchanged.
            var result = await m_parameterService.GetParameterVariationsAsync(
                documentTitle, ((int)parameterId).ToString(), categoryNames);

            return result;
        }

        public async Task CopyParameters(CopyParameterRequest request)
        {
            // A single copy request is sent as a one-item batch.
            await m_parameterService.ParameterCopyAsync(new List<CopyParameterRequest> { request });
        }

        public async Task CopyParameters(IEnumerable<CopyParameterRequest> requests)
        {
            await m_parameterService.ParameterCopyAsync(requests);
        }

        public async Task<IEnumerable<CW_Parameter>> GetElementParameters(string documentTitle, string elementId)
        {
            var result = await m_parameterService.GetElementParametersAsync(documentTitle, elementId);

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetElementParameters(string documentTitle, int elementId)
        {
            // Converting the id to text lets both overloads share one service call.
            var result = await m_parameterService.GetElementParametersAsync(documentTitle, elementId.ToString());

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetSymbolInstanceParameters(string documentTitle, string symbolUniqueId)
        {
            var result = await m_parameterService.GetSymbolInstanceParametersAsync(documentTitle, symbolUniqueId);

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetSymbolInstanceParameters(string documentTitle, int symbolId)
        {
            // symbolId is sent as decimal text in the same argument the other overload fills with
            // a unique id.
            var result = await m_parameterService.GetSymbolInstanceParametersAsync(documentTitle, symbolId.ToString());

            return result;
        }

        public async Task<CW_StorageType> GetBuiltInParameterStorageType(CW_BuiltInParameter builtInParameter)
        {
            // Unlike the Get overloads, the enum value is passed to the service directly instead
            // of being cast to its number.
            var result = await m_parameterService.GetBuiltInParameterStorageTypeAsync(builtInParameter);

            return result;
        }

        #endregion
    }
}
