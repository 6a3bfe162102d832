/*
 * Binds each controller interface to its concrete class in this namespace, then binds the
 * IController facade and DocumentChangedEvent, all with PerContainerLifetime. That lifetime makes
 * the container create each type once and reuse it, so the Controller facade and any direct
 * resolver of, say, IViewController share one ViewController. The facade's constructor needs every
 * interface bound here, so removing a line makes resolving IController fail. The order of these
 * calls does not matter, because dependencies are resolved when an instance is first requested
 * rather than at registration.
 */
using CW_API.Controllers;
using LightInject;
using RevitInteractionContracts;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Events;

namespace CW_API
{
    public class ControllersCompositionRoot : ICompositionRoot
    {
        public void Compose(IServiceRegistry serviceRegistry)
        {
            // A fresh PerContainerLifetime object is passed per registration because each lifetime
            // instance tracks the single object of one service.
            serviceRegistry.Register<IAssemblyInstanceController, AssemblyInstanceController>(new PerContainerLifetime());
            serviceRegistry.Register<IAssemblyTypeController, AssemblyTypeController>(new PerContainerLifetime());
            serviceRegistry.Register<ICategoryController, CategoryController>(new PerContainerLifetime());
            serviceRegistry.Register<IDefinitionController, DefinitionController>(new PerContainerLifetime());
            serviceRegistry.Register<IDocumentController, DocumentController>(new PerContainerLifetime());
            serviceRegistry.Register<IElementController, ElementController>(new PerContainerLifetime());
            serviceRegistry.Register<IExtensibleStorageController, ExtensibleStorageController>(new PerContainerLifetime());
            serviceRegistry.Register<IFamilyInstanceController, FamilyInstanceController>(new PerContainerLifetime());
            serviceRegistry.Register<IFamilyInstanceSpatialElementController, FamilyInstanceSpatialElementController>(new PerContainerLifetime());
            serviceRegistry.Register<IFamilySymbolController, FamilySymbolController>(new PerContainerLifetime());
            serviceRegistry.Register<IFilterController, FilterController>(new PerContainerLifetime());
            serviceRegistry.Register<IGroupController, GroupController>(new PerContainerLifetime());
            serviceRegistry.Register<IGroupTypeController, GroupTypeController>(new PerContainerLifetime());
            serviceRegistry.Register<IIntersectionController, IntersectionController>(new PerContainerLifetime());
            serviceRegistry.Register<ILevelController, LevelController>(new PerContainerLifetime());
            serviceRegistry.Register<IManagementController, ManagementController>(new PerContainerLifetime());
            serviceRegistry.Register<IParameterController, ParameterController>(new PerContainerLifetime());
            serviceRegistry.Register<IProjectInfoController, ProjectInfoController>(new PerContainerLifetime());
            serviceRegistry.Register<IRevitLinkInstanceController, RevitLinkInstanceController>(new PerContainerLifetime());
            serviceRegistry.Register<ISpatialElementController, SpatialElementController>(new PerContainerLifetime());
            serviceRegistry.Register<IViewController, ViewController>(new PerContainerLifetime());

            // Resolving IController pulls in all twenty-one controllers and the event above
            // through its constructor.
            serviceRegistry.Register<IController, Controller>(new PerContainerLifetime());

            // Registered as its own concrete type, so the same event instance is shared by
            // Controller and any other consumer in the container.
            serviceRegistry.Register<DocumentChangedEvent>(new PerContainerLifetime());
        }
    }
}
