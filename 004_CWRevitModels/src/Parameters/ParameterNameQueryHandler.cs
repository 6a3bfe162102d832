/*
 * Looks up one parameter by its name on a specific owning element in a given document, through the
 * parameter interactor's three-string GetParameter overload.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Parameters
{
    public class ParameterNameQuery : IQuery<CW_Parameter>
    {
        public string DocumentTitle { get; set; }
        public string OwnerUniqueId { get; set; }
        /// <summary>
        /// Matched by the interactor as a plain string, and passed third after the title and owner
        /// id.
        /// </summary>
        public string Name { get; set; }
    }

    public class ParameterNameQueryHandler : IQueryHandler<ParameterNameQuery, CW_Parameter>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public ParameterNameQueryHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public CW_Parameter Handle(ParameterNameQuery query)
        {
            // The three strings go in the order title, owner, name. Swapping owner and name would
            // still compile.
            CW_Parameter parameter = m_parameterRevitInteractor.GetParameter(query.DocumentTitle, query.OwnerUniqueId, query.Name);
            return parameter;
        }
    }
}
