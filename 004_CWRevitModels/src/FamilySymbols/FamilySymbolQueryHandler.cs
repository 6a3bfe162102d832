/*
 * Answers the full family symbol query by passing the document title and unique id to the family
 * symbol interactor's Get and copying its result into a List.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilySymbols
{
    public class FamilySymbolQueryHandler : IQueryHandler<FamilySymbolQuery, List<CW_FamilySymbol>>
    {
        private readonly IFamilySymbolRevitInteractor m_familySymbolRevitInteractor;


        public FamilySymbolQueryHandler(
            IFamilySymbolRevitInteractor familySymbolRevitInteractor)
        {
            m_familySymbolRevitInteractor = familySymbolRevitInteractor;
        }


        public List<CW_FamilySymbol> Handle(FamilySymbolQuery query)
        {
            var result =
                m_familySymbolRevitInteractor.Get(
                    query.DocumentTitle,
                    query.UniqueId);

            // The interactor receives the document title first, then the unique id; a null result
            // yields null.
            return result?.ToList();
        }
    }
}
