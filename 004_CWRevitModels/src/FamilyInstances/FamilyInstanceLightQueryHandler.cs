/*
 * Answers the light query by passing the document title and Id to the family instance interactor's
 * GetLight and copying the returned light records into a List.
 */
using System.Linq;
using System.Collections.Generic;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceLightQueryHandler : IQueryHandler<FamilyInstanceLightQuery, List<CW_FamilyInstanceLight>>
    {
        private readonly IFamilyInstanceRevitInteractor m_familyInstanceRevitInteractor;


        public FamilyInstanceLightQueryHandler(
            IFamilyInstanceRevitInteractor familyInstanceRevitInteractor)
        {
            m_familyInstanceRevitInteractor = familyInstanceRevitInteractor;
        }


        public List<CW_FamilyInstanceLight> Handle(
            FamilyInstanceLightQuery query)
        {
            var result =
                m_familyInstanceRevitInteractor.GetLight(
                    query.DocumentTitle,
                    query.Id);

            // Null from GetLight stays null, so callers must check before iterating; the List is a
            // fresh copy that can be changed without altering the interactor's sequence.
            return result?.ToList();
        }
    }
}
