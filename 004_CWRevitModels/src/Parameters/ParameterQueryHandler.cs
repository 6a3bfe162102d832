/*
 * Looks up one parameter on an owning element by a definition object instead of a name. The
 * handler forwards it to the GetParameter overload that takes a CW_Definition.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Parameters
{
    public class ParameterQuery : IQuery<CW_Parameter>
    {
        public string OwnerUniqueId { get; set; }
        /// <summary>
        /// The type of this property, CW_Definition rather than string, is what selects the
        /// definition-based GetParameter overload.
        /// </summary>
        public CW_Definition CwDefinition { get; set; }
        public string DocumentTitle { get; set; }
    }

    public class ParameterQueryHandler : IQueryHandler<ParameterQuery, CW_Parameter>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public ParameterQueryHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public CW_Parameter Handle(ParameterQuery query)
        {
            // Passes DocumentTitle first, although it is declared last on the query.
            CW_Parameter parameter = m_parameterRevitInteractor.GetParameter(query.DocumentTitle, query.OwnerUniqueId, query.CwDefinition);
            return parameter;
        }
    }
}
