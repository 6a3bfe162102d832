/*
 * Looks up a single parameter by document title and parameter name, with no owning element. The
 * handler calls the two-argument GetParameter overload of the parameter interactor.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Parameters
{
    public class ParameterByDefinitionQuery : IQuery<CW_Parameter>
    {
        public string DocumentTitle { get; set; }
        /// <summary>
        /// Unlike ParameterNameQuery, this query has no owner id, so the lookup is by document and
        /// name alone.
        /// </summary>
        public string ParameterName { get; set; }
    }

    public class ParameterByDefinitionQueryHandler : IQueryHandler<ParameterByDefinitionQuery, CW_Parameter>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public ParameterByDefinitionQueryHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public CW_Parameter Handle(ParameterByDefinitionQuery query)
        {
            // Picks the GetParameter overload by argument count. Adding an owner id here would
            // route the call to a different lookup.
            CW_Parameter parameter = m_parameterRevitInteractor.GetParameter(query.DocumentTitle, 
                                                                             query.ParameterName);
            return parameter;
        }
    }
}
