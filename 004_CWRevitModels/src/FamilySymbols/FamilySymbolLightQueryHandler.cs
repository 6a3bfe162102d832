/*
 * Answers the light family symbol query by calling the family symbol interactor's GetLight with
 * the document title and unique id, then copying the records into a List.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilySymbols
{
    public class FamilySymbolLightQueryHandler : IQueryHandler<FamilySymbolLightQuery, List<CW_FamilySymbolLight>>
    {
        private readonly IFamilySymbolRevitInteractor m_familySymbolRevitInteractor;


        public FamilySymbolLightQueryHandler(
            IFamilySymbolRevitInteractor familySymbolRevitInteractor)
        {
            m_familySymbolRevitInteractor = familySymbolRevitInteractor;
        }


        public List<CW_FamilySymbolLight> Handle(FamilySymbolLightQuery query)
        {
            var result =
                m_familySymbolRevitInteractor.GetLight(
                    query.DocumentTitle,
                    query.UniqueId);

            // Null from GetLight gives null; three returned records, for example, become a new
            // three-element List.
            return result?.ToList();
        }
    }
}
