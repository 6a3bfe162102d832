/*
 * Answers the minimal by-symbol-id query by calling the family instance interactor's
 * GetBySymbolIdMinimal with the document title and symbol ids and copying the minimal records into
 * a List.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceMinimalBySymbolIdQueryHandler : IQueryHandler<FamilyInstanceMinimalBySymbolIdQuery, List<CW_FamilyInstanceMinimal>>
    {
        private readonly IFamilyInstanceRevitInteractor m_familyInstanceRevitInteractor;


        public FamilyInstanceMinimalBySymbolIdQueryHandler(
            IFamilyInstanceRevitInteractor familyInstanceRevitInteractor)
        {
            m_familyInstanceRevitInteractor = familyInstanceRevitInteractor;
        }


        public List<CW_FamilyInstanceMinimal> Handle(
            FamilyInstanceMinimalBySymbolIdQuery query)
        {
            var result =
                m_familyInstanceRevitInteractor.GetBySymbolIdMinimal(
                    query.DocumentTitle,
                    query.SymbolIds);

            // The null-conditional keeps a null result null; ToList enumerates the interactor's
            // sequence once, here, so a lazy sequence is evaluated inside this handler.
            return result?.ToList();
        }
    }
}
