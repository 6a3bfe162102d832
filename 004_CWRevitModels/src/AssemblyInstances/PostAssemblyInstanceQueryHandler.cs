/*
 * Answers PostAssemblyInstanceQuery by handing its requests to the assembly instance interactor's
 * Post method and returning the responses as a list.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionContracts.Response;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.AssemblyInstances
{
    public class PostAssemblyInstanceQueryHandler : IQueryHandler<PostAssemblyInstanceQuery, List<CreateAssemblyInstanceResponse>>
    {
        private readonly IAssemblyInstanceRevitInteractor m_assemblyInstanceRevitInteractor;
        public PostAssemblyInstanceQueryHandler(IAssemblyInstanceRevitInteractor assemblyInstanceRevitInteractor)
        {
            m_assemblyInstanceRevitInteractor = assemblyInstanceRevitInteractor;
        }
        public List<CreateAssemblyInstanceResponse> Handle(PostAssemblyInstanceQuery query)
        {
            var assemblyInstances = m_assemblyInstanceRevitInteractor.Post(query.Requests);
            // A null from Post stays null because of ?.; otherwise the responses are copied into a
            // list.
            return assemblyInstances?.ToList();
        }
    }
}
