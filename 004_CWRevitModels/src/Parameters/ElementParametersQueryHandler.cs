/*
 * Fetches all parameters of one element. The query carries a document title and an element id, and
 * the handler asks the parameter interactor for the sequence and copies it into a List.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Parameters
{
    public class ElementParametersQuery : IQuery<List<CW_Parameter>>
    {
        public string DocumentTitle { get; set; }
        /// <summary>
        /// Holds the element id as a string, in the form the interactor's GetElementParameters
        /// expects.
        /// </summary>
        public string ElementId { get; set; }
    }

    public class ElementParametersQueryHandler : IQueryHandler<ElementParametersQuery, List<CW_Parameter>>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public ElementParametersQueryHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public List<CW_Parameter> Handle(ElementParametersQuery query)
        {
            IEnumerable<CW_Parameter> parameters = m_parameterRevitInteractor.GetElementParameters(query.DocumentTitle, query.ElementId);
            // A null sequence becomes a null result. Otherwise the sequence is enumerated here
            // into a new List, so deferred work runs inside Handle.
            return parameters?.ToList();
        }
    }
}
