/*
 * Answers AssemblyInstanceByTypeMinimalQuery by forwarding its document title and type id to the
 * assembly instance interactor's minimal lookup and returning the result as a list.
 */
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.AssemblyInstances
{
    public class AssemblyInstanceByTypeMinimalQueryHandler : IQueryHandler<AssemblyInstanceByTypeMinimalQuery, List<CW_AssemblyInstanceMinimal>>
    {
        private readonly IAssemblyInstanceRevitInteractor m_assemblyInstanceRevitInteractor;
        public AssemblyInstanceByTypeMinimalQueryHandler(IAssemblyInstanceRevitInteractor assemblyInstanceRevitInteractor)
        {
            m_assemblyInstanceRevitInteractor = assemblyInstanceRevitInteractor;
        }
        public List<CW_AssemblyInstanceMinimal> Handle(AssemblyInstanceByTypeMinimalQuery query)
        {
            var assemblyInstanceMinimals = m_assemblyInstanceRevitInteractor.GetByTypeMinimal(query.DocumentTitle, query.TypeId);
            // With ?. a null from the interactor comes back as null rather than an empty list, so
            // callers may get null, an empty list or items.
            return assemblyInstanceMinimals?.ToList();
        }
    }
}
