/*
 * Answers the by-family-symbol-ids query by forwarding its document title, spatial unique id and
 * family symbol ids to the spatial element interactor's Get, then copying the returned sequence
 * into a List.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilyInstanceSpatialElements
{
    public class FamilyInstanceSpatialElementByFamilySymbolIdsQueryHandler : IQueryHandler<FamilyInstanceSpatialElementByFamilySymbolIdsQuery, List<CW_FamilyInstanceLight>>
    {
        private readonly IFamilyInstanceSpatialElementRevitInteractor m_familyInstanceSpatialElementRevitInteractor;


        public FamilyInstanceSpatialElementByFamilySymbolIdsQueryHandler(
            IFamilyInstanceSpatialElementRevitInteractor familyInstanceSpatialElementRevitInteractor)
        {
            m_familyInstanceSpatialElementRevitInteractor = familyInstanceSpatialElementRevitInteractor;
        }


        public List<CW_FamilyInstanceLight> Handle(FamilyInstanceSpatialElementByFamilySymbolIdsQuery query)
        {
            var result =
                m_familyInstanceSpatialElementRevitInteractor.Get(
                    query.DocumentTitle,
                    query.SpatialUniqueId,
                    query.FamilySymbolIds);

            // The null-conditional makes a null interactor result yield null instead of throwing;
            // otherwise, for example, three returned items become a new three-element List.
            return result?.ToList();
        }
    }
}
