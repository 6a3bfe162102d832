/*
 * Answers SpaceParametersQuery by asking the spatial element interactor for the space parameters
 * of the document named in the query.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// SpaceParametersQueryHandler Handler
    /// </summary>
    public class SpaceParametersQueryHandler : IQueryHandler<SpaceParametersQuery, List<CW_Parameter>>
    {
        private readonly RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor
            m_spatialElementRevitInteractor;

        public SpaceParametersQueryHandler(
            RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor spatialElementRevitInteractor)
        {
            m_spatialElementRevitInteractor = spatialElementRevitInteractor;
        }

        public List<CW_Parameter> Handle(SpaceParametersQuery query)
        {
            var pars =
                m_spatialElementRevitInteractor.GetSpaceParameters(query.DocumentTitle);
            // ToList is called directly on the interactor's sequence, which is enumerated once
            // here and copied into a new list for the caller.
            return pars.ToList();
        }
    }
}
