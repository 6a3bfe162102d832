/*
 * Answers the full family instance query by passing the document title and unique id to the family
 * instance interactor's Get and copying its result into a List.
 */
using System.Linq;
using System.Collections.Generic;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilyInstances
{
    public class FamilyInstanceQueryHandler : IQueryHandler<FamilyInstanceQuery, List<CW_FamilyInstance>>
    {
        private readonly IFamilyInstanceRevitInteractor m_familyInstanceRevitInteractor;


        public FamilyInstanceQueryHandler(
            IFamilyInstanceRevitInteractor familyInstanceRevitInteractor)
        {
            m_familyInstanceRevitInteractor = familyInstanceRevitInteractor;
        }


        public List<CW_FamilyInstance> Handle(
            FamilyInstanceQuery query)
        {
            var result =
                m_familyInstanceRevitInteractor.Get(
                    query.DocumentTitle,
                    query.UniqueId);

            // Returns a list even for a single unique id; a null interactor result gives null.
            return result?.ToList();
        }
    }
}
