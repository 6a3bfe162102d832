/*
 * Answers AssemblyInstanceByTypeLightQuery by passing its document title and type id unchanged to
 * the injected assembly instance interactor and copying the returned sequence into a new list.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.AssemblyInstances
{
    public class AssemblyInstanceByTypeLightQueryHandler : IQueryHandler<AssemblyInstanceByTypeLightQuery, List<CW_AssemblyInstanceLight>>
    {
        private readonly IAssemblyInstanceRevitInteractor m_assemblyInstanceRevitInteractor;
        public AssemblyInstanceByTypeLightQueryHandler(IAssemblyInstanceRevitInteractor assemblyInstanceRevitInteractor)
        {
            m_assemblyInstanceRevitInteractor = assemblyInstanceRevitInteractor;
        }
        public List<CW_AssemblyInstanceLight> Handle(AssemblyInstanceByTypeLightQuery query)
        {
            var result =
                m_assemblyInstanceRevitInteractor.GetByTypeLight(query.DocumentTitle, query.TypeId).ToList();
            return result;
        }
    }
}
