/*
 * Answers the spatial element query through the same three-argument interactor Get as the
 * by-family-symbol-ids handler, but with null in the family symbol ids slot, and copies the result
 * into a List.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilyInstanceSpatialElements
{
    public class FamilyInstanceSpatialElementQueryHandler : IQueryHandler<FamilyInstanceSpatialElementQuery, List<CW_FamilyInstanceLight>>
    {
        private readonly IFamilyInstanceSpatialElementRevitInteractor m_familyInstanceSpatialElementRevitInteractor;


        public FamilyInstanceSpatialElementQueryHandler(
            IFamilyInstanceSpatialElementRevitInteractor familyInstanceSpatialElementRevitInteractor)
        {
            m_familyInstanceSpatialElementRevitInteractor = familyInstanceSpatialElementRevitInteractor;
        }


        public List<CW_FamilyInstanceLight> Handle(FamilyInstanceSpatialElementQuery query)
        {
            // Passing null here, not an empty sequence, is the only difference from the by-ids
            // handler.
            var result =
                m_familyInstanceSpatialElementRevitInteractor.Get(
                    query.DocumentTitle,
                    query.SpatialUniqueId,
                    null);

            // A null result passes through as null.
            return result?.ToList();
        }
    }
}
