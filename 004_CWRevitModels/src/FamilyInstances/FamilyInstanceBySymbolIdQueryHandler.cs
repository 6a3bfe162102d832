/*
 * Answers the by-symbol-id query by calling the family instance interactor's GetBySymbolId with
 * the document title and symbol ids, then copying the result into a List of full models.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceBySymbolIdQueryHandler : IQueryHandler<FamilyInstanceBySymbolIdQuery, List<CW_FamilyInstance>>
    {
        private readonly IFamilyInstanceRevitInteractor m_familyInstanceRevitInteractor;


        public FamilyInstanceBySymbolIdQueryHandler(
            IFamilyInstanceRevitInteractor familyInstanceRevitInteractor)
        {
            m_familyInstanceRevitInteractor = familyInstanceRevitInteractor;
        }


        public List<CW_FamilyInstance> Handle(
            FamilyInstanceBySymbolIdQuery query)
        {
            var result =
                m_familyInstanceRevitInteractor.GetBySymbolId(
                    query.DocumentTitle,
                    query.SymbolIds);

            // The null-conditional returns null for a null interactor result rather than throwing
            // in ToList.
            return result?.ToList();
        }
    }
}
