/*
 * Fetches the value variations of a parameter, limited by a set of category names. The handler
 * forwards the title, id and categories to the parameter interactor and copies the returned
 * sequence into a List.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Parameters
{
    public class ParameterValueVariationsQuery : IQuery<List<CW_Parameter>>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
        /// <summary>
        /// Kept as a lazy IEnumerable and passed on as is. If the caller mutates the source before
        /// the interactor enumerates it, the filter changes.
        /// </summary>
        public IEnumerable<string> CategoryNames { get; set; }
    }

    public class ParameterValueVariationsQueryHandler : IQueryHandler<ParameterValueVariationsQuery, List<CW_Parameter>>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public ParameterValueVariationsQueryHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public List<CW_Parameter> Handle(ParameterValueVariationsQuery query)
        {
            IEnumerable<CW_Parameter> parameterVariation = m_parameterRevitInteractor.GetParameterVariations(query.DocumentTitle, query.Id, query.CategoryNames);
            // A null result stays null. Otherwise the variations are materialized here into a
            // List.
            return parameterVariation?.ToList();
        }
    }
}
