/*
 * Runs a batch family instance creation by passing the query's requests to the family instance
 * interactor's Post, then copying the returned responses into a List.
 */
using System.Collections.Generic;
using System.Linq;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionContracts.Response;

namespace CW_Revit.Models.FamilyInstances
{
    public class CreateFamilyInstanceQueryHandler : IQueryHandler<CreateFamilyInstanceQuery, List<CreateFamilyInstanceResponse>>
    {
        private readonly IFamilyInstanceRevitInteractor m_familyInstanceRevitInteractor;


        public CreateFamilyInstanceQueryHandler(
            IFamilyInstanceRevitInteractor familyInstanceRevitInteractor)
        {
            m_familyInstanceRevitInteractor = familyInstanceRevitInteractor;
        }


        public List<CreateFamilyInstanceResponse> Handle(CreateFamilyInstanceQuery query)
        {
            var result =
                m_familyInstanceRevitInteractor.Post(
                    query.Requests);

            // A null from Post yields null; otherwise the responses keep the order Post yields
            // them, e.g. two returned responses give a two-element List.
            return result?.ToList();
        }
    }
}
