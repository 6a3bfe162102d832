/*
 * Registers the Revit model services with a LightInject container. Each service interface under
 * CW_Revit.Models is mapped to its single implementing class in one Compose call. Every
 * registration uses PerContainerLifetime, so a container creates one instance of each service on
 * first request and shares it for the rest of its life.
 */
using LightInject;

namespace CW_Revit
{
    /// <summary>
    /// As a LightInject ICompositionRoot, this class is meant to be given to the container's
    /// RegisterFrom, which creates it and calls Compose. It holds no fields, so nothing carries
    /// over between calls.
    /// </summary>
    public class ServicesCompositionRoot : ICompositionRoot
    {
        /// <summary>
        /// Register Services of BELROREN.Revit
        /// </summary>
        /// <param name="serviceRegistry">ServiceRegistry</param>
        public void Compose(IServiceRegistry serviceRegistry)
        {
            // Twenty-one registrations follow, all with the same shape: interface first,
            // implementation second. Each gets its own new PerContainerLifetime because a lifetime
            // object holds the instance of one service and must not be shared between
            // registrations.
            serviceRegistry.Register<Models.AssemblyInstances.IAssemblyInstanceService, Models.AssemblyInstances.AssemblyInstanceService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.AssemblyTypes.IAssemblyTypeService, Models.AssemblyTypes.AssemblyTypeService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Categories.ICategoryService, Models.Categories.CategoryService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Definitions.IDefinitionService, Models.Definitions.DefinitionService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Documents.IDocumentService,Models.Documents.DocumentService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Elements.IElementService, Models.Elements.ElementService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.ExtensibleStorage.IExtensibleStorageService, Models.ExtensibleStorage.ExtensibleStorageService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.FamilyInstances.IFamilyInstanceService, Models.FamilyInstances.FamilyInstanceService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.FamilyInstanceSpatialElements.IFamilyInstanceSpatialElementService, Models.FamilyInstanceSpatialElements.FamilyInstanceSpatialElementService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.FamilySymbols.IFamilySymbolService, Models.FamilySymbols.FamilySymbolService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Filters.IFilterService, Models.Filters.FilterService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Groups.IGroupService, Models.Groups.GroupService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.GroupTypes.IGroupTypeService, Models.GroupTypes.GroupTypeService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Intersection.IIntersectionService, Models.Intersection.IntersectionService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Levels.ILevelService, Models.Levels.LevelService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Management.IManagementService, Models.Management.ManagementService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Parameters.IParameterService, Models.Parameters.ParameterService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.ProjectInfo.IProjectInfoService, Models.ProjectInfo.ProjectInfoService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.RevitLinkInstances.IRevitLinkInstanceService, Models.RevitLinkInstances.RevitLinkInstanceService>(new PerContainerLifetime());
            // The spatial element and view services take IQueryExecutor and ICommandExecutor in
            // their constructors. Those two types must therefore be resolvable from the same
            // container before either service is requested.
            serviceRegistry.Register<Models.SpatialElements.ISpatialElementService, Models.SpatialElements.SpatialElementService>(new PerContainerLifetime());
            serviceRegistry.Register<Models.Views.IViewService, Models.Views.ViewService>(new PerContainerLifetime());
        }
    }
}
