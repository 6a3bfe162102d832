/*
 * Answers AssemblyTypeLightQuery by forwarding its document title and type id to the assembly type
 * interactor's GetLight and returning the result as a list.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.AssemblyTypes
{
    public class AssemblyTypeLightQueryHandler : IQueryHandler<AssemblyTypeLightQuery, List<CW_AssemblyTypeLight>>
    {
        private readonly IAssemblyTypeRevitInteractor m_assemblyTypeRevitInteractor;
        public AssemblyTypeLightQueryHandler(IAssemblyTypeRevitInteractor assemblyTypeRevitInteractor)
        {
            m_assemblyTypeRevitInteractor = assemblyTypeRevitInteractor;
        }
        public List<CW_AssemblyTypeLight> Handle(AssemblyTypeLightQuery query)
        {
            var assemblyTypeLights = m_assemblyTypeRevitInteractor.GetLight(query.DocumentTitle, query.TypeId);
            // ?. passes a null result through as null instead of calling ToList on it.
            return assemblyTypeLights?.ToList();
        }
    }
}
