/*
 * Gives callers async parameter reads and writes by packing arguments into query or command
 * objects and awaiting the matching executor. Every method builds exactly one request object and
 * returns the awaited value unchanged, so a null from a handler reaches the caller. List results
 * are returned typed as IEnumerable. Copying goes through the command executor and returns
 * nothing. Setting values goes through the query executor, so that per-request responses come
 * back.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace CW_Revit.Models.Parameters
{
    /// <summary>
    /// Holds only the two injected executors and keeps no caching or per-call state, so concurrent
    /// calls share nothing here.
    /// </summary>
    public class ParameterService : IParameterService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        // @constructor
        public ParameterService(IQueryExecutor queryExecutor,
                                ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        public async Task<CW_StorageType> GetBuiltInParameterStorageTypeAsync(CW_BuiltInParameter builtInParameter)
        {
            // The type argument CW_StorageType matches the result type that
            // BuiltInParameterStorageTypeQuery declares.
            CW_StorageType result = await m_queryExecutor.HandleAsync<CW_StorageType>(
                new BuiltInParameterStorageTypeQuery
                {
                    BuiltInParameter = builtInParameter
                }
            );

            return result;
        }

        public async Task<IEnumerable<CW_Parameter>> GetElementParametersAsync(string documentTitle, string elementId)
        {
            // A null list from the handler is returned as a null IEnumerable, not as an empty one.
            List<CW_Parameter> result = await m_queryExecutor.HandleAsync<List<CW_Parameter>>(
                new ElementParametersQuery
                {
                    DocumentTitle = documentTitle,
                    ElementId = elementId
                }
            );

            return result;
        }


        /// <summary>
        /// One of three GetParameterAsync overloads. This one builds a ParameterQuery keyed by
        /// owner and definition.
        /// </summary>
        public async Task<CW_Parameter> GetParameterAsync(string documentTitle, string ownerUniqueId, CW_Definition cwDefinition)
        {
            CW_Parameter result = await m_queryExecutor.HandleAsync<CW_Parameter>(
                new ParameterQuery
                {
                    DocumentTitle = documentTitle,
                    OwnerUniqueId = ownerUniqueId,
                    CwDefinition = cwDefinition
                }
            );

            return result;
        }

        /// <summary>
        /// The two-string overload builds a ParameterByDefinitionQuery, which carries only a title
        /// and a name and no owner.
        /// </summary>
        public async Task<CW_Parameter> GetParameterAsync(string documentTitle, 
                                                          string parameterName)
        {
            CW_Parameter result = await m_queryExecutor.HandleAsync<CW_Parameter>(
                new ParameterByDefinitionQuery
                {
                    DocumentTitle = documentTitle,
                    ParameterName = parameterName
                }
            );

            return result;
        }

        /// <summary>
        /// The three-string overload builds a ParameterNameQuery. It is told apart from the
        /// two-string overload only by argument count, so call sites must pass the owner id second.
        /// </summary>
        public async Task<CW_Parameter> GetParameterAsync(string documentTitle, string ownerUniqueId, string name)
        {
            CW_Parameter result = await m_queryExecutor.HandleAsync<CW_Parameter>(
                new ParameterNameQuery
                {
                    DocumentTitle = documentTitle,
                    OwnerUniqueId = ownerUniqueId,
                    Name = name
                }
            );

            return result;
        }

        /// <summary>
        /// Forwards the category names sequence without copying it, so it is enumerated only if and
        /// when the handler or interactor does so.
        /// </summary>
        public async Task<IEnumerable<CW_Parameter>> GetParameterVariationsAsync(string documentTitle, 
                                                                                 string id, IEnumerable<string> categoryNames)
        {
            List<CW_Parameter> result = await m_queryExecutor.HandleAsync<List<CW_Parameter>>(
                new ParameterValueVariationsQuery
                {
                    DocumentTitle = documentTitle,
                    Id = id,
                    CategoryNames = categoryNames
                }
            );

            return result;
        }

        /// <summary>
        /// The symbol id is carried as SymbolId and reaches GetSymbolInstanceParameters unchanged.
        /// </summary>
        public async Task<IEnumerable<CW_Parameter>> GetSymbolInstanceParametersAsync(string documentTitle, string symbolId)
        {
            List<CW_Parameter> result = await m_queryExecutor.HandleAsync<List<CW_Parameter>>(
                new SymbolInstanceParametersQuery
                {
                    DocumentTitle = documentTitle,
                    SymbolId = symbolId
                }
            );

            return result;
        }

        /// <summary>
        /// Wraps the requests in a ParameterCopyCommand. The awaited task completes without a
        /// result.
        /// </summary>
        public async Task ParameterCopyAsync(IEnumerable<RevitInteractionContracts.Requests.CopyParameterRequest> requests)
        {
            await m_commandExecutor.ExecuteAsync<ParameterCopyCommand>(
                new ParameterCopyCommand
                {
                    Requests = requests,
                }
            );
        }

        /// <summary>
        /// Although it writes values, this goes through the query executor, because the shown
        /// command handlers return void and this call needs the SetParameterResponse list back.
        /// </summary>
        public async Task<IEnumerable<SetParameterResponse>> SetParametersAsync(IEnumerable<RevitInteractionContracts.Requests.SetParameterRequest> setParameterRequests)
        {
            List<SetParameterResponse> result = await m_queryExecutor.HandleAsync<List<SetParameterResponse>>(
                new SetParameterQuery
                {
                    SetParameterRequests = setParameterRequests,
                }
            );
            return result;
        }
    }
}
