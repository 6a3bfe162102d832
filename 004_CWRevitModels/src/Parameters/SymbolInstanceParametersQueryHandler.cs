/*
 * Fetches the instance parameters for a family symbol. The handler asks the parameter interactor
 * by document title and symbol id and copies the returned sequence into a List.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Parameters
{
    public class SymbolInstanceParametersQuery : IQuery<List<CW_Parameter>>
    {
        public string DocumentTitle { get; set; }
        /// <summary>
        /// The symbol's id as a string, forwarded to GetSymbolInstanceParameters unchanged.
        /// </summary>
        public string SymbolId { get; set; }
    }

    public class SymbolInstanceParametersQueryHandler : IQueryHandler<SymbolInstanceParametersQuery, List<CW_Parameter>>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public SymbolInstanceParametersQueryHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public List<CW_Parameter> Handle(SymbolInstanceParametersQuery query)
        {
            IEnumerable<CW_Parameter> parameters = m_parameterRevitInteractor.GetSymbolInstanceParameters(query.DocumentTitle, query.SymbolId);
            // Null stays null. Otherwise the sequence is enumerated once into a new List, which
            // fixes its contents at the time of the call.
            return parameters?.ToList();
        }
    }
}
