/*
 * Same flow as the full by-symbol-id handler, but calls GetBySymbolIdLight, so the List holds
 * light records; arguments go to the interactor as document title, then symbol ids.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceLightBySymbolIdQueryHandler : IQueryHandler<FamilyInstanceLightBySymbolIdQuery, List<CW_FamilyInstanceLight>>
    {
        private readonly IFamilyInstanceRevitInteractor m_familyInstanceRevitInteractor;


        public FamilyInstanceLightBySymbolIdQueryHandler(
            IFamilyInstanceRevitInteractor familyInstanceRevitInteractor)
        {
            m_familyInstanceRevitInteractor = familyInstanceRevitInteractor;
        }


        public List<CW_FamilyInstanceLight> Handle(
            FamilyInstanceLightBySymbolIdQuery query)
        {
            var result =
                m_familyInstanceRevitInteractor.GetBySymbolIdLight(
                    query.DocumentTitle,
                    query.SymbolIds);

            // A null interactor result yields null; any sequence, even an empty one, becomes a new
            // List, so an empty result gives an empty List, not null.
            return result?.ToList();
        }
    }
}
