/*
 * Applies a batch of parameter value changes and returns the responses. It is modelled as a query
 * so that it can yield a result, and the handler forwards the requests to the parameter interactor
 * and copies the responses into a List.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.Response;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Parameters
{
    public class SetParameterQuery : IQuery<List<SetParameterResponse>>
    {
        /// <summary>
        /// Passed to the interactor as the same sequence instance, without copying or validation.
        /// </summary>
        public IEnumerable<SetParameterRequest> SetParameterRequests { get; set; }
    }

    public class SetParameterQueryHandler : IQueryHandler<SetParameterQuery, List<SetParameterResponse>>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public SetParameterQueryHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public List<SetParameterResponse> Handle(SetParameterQuery query)
        {
            IEnumerable<SetParameterResponse> parameters = m_parameterRevitInteractor.SetParameters(query.SetParameterRequests);
            // A null response sequence stays null. Otherwise it is materialized here, so if the
            // interactor's sequence is lazy, the writes it performs run during this call.
            return parameters?.ToList();
        }
    }
}
