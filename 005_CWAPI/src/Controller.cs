/*
 * Bundles every controller interface and the shared DocumentChangedEvent into one IController
 * object, so callers need a single dependency rather than twenty-one. The class does no work of
 * its own: the container builds it by constructor injection, and each get-only property keeps the
 * instance it was handed. Because ControllersCompositionRoot registers every controller and the
 * event with a per-container lifetime, these properties point at the same instances that any other
 * resolver in that container receives.
 */
using RevitInteractionContracts;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Events;

namespace CW_API
{
    /// <summary>
    /// Pure aggregate with no logic; adding a controller means adding a property, a constructor
    /// parameter and an assignment here, plus a registration in ControllersCompositionRoot, or
    /// resolving IController will fail.
    /// </summary>
    public class Controller : IController
    {
        public IAssemblyInstanceController AssemblyInstanceController { get; }

        public IAssemblyTypeController AssemblyTypeController { get; }

        public ICategoryController CategoryController { get; }

        public IDefinitionController DefinitionController { get; }

        public IDocumentController DocumentController { get; }

        public IElementController ElementController { get; }

        public IExtensibleStorageController ExtensibleStorageController { get; }

        public IFamilyInstanceController FamilyInstanceController { get; }

        public IFamilyInstanceSpatialElementController FamilyInstanceSpatialElementController { get; }

        public IFamilySymbolController FamilySymbolController { get; }

        public IFilterController FilterController { get; }

        public IIntersectionController IntersectionController { get; }

        public IGroupController GroupController { get; }

        public IGroupTypeController GroupTypeController { get; }

        public ILevelController LevelController { get; }

        public IManagementController ManagementController { get; }

        public IParameterController ParameterController { get; }

        public IProjectInfoController ProjectInfoController { get; }

        public IRevitLinkInstanceController RevitLinkInstanceController { get; }

        public ISpatialElementController SpatialElementController { get; }

        public IViewController ViewController { get; }

        /// <summary>
        /// Held alongside the controllers so subscribers reach the same event object the container
        /// hands out elsewhere, not a private copy.
        /// </summary>
        public DocumentChangedEvent DocumentChangedEvent { get; }

        /// <summary>
        /// Every parameter is supplied by the container. Nothing is checked for null, so a
        /// controller that resolves to null would stay null on its property.
        /// </summary>
        public Controller(IAssemblyInstanceController assemblyInstanceController,
            IAssemblyTypeController assemblyTypeController,
            ICategoryController categoryController,
            IDefinitionController definitionController,
            IDocumentController documentController,
            IElementController elementController,
            IExtensibleStorageController extensibleStorageController,
            IFamilyInstanceController familyInstanceController,
            IFamilyInstanceSpatialElementController familyInstanceSpatialElementController,
            IFamilySymbolController familySymbolController,
            IFilterController filterController,
            IIntersectionController intersectionController,
            IGroupController groupController,
            IGroupTypeController groupTypeController,
            ILevelController levelController,
            IManagementController managementController,
            IParameterController parameterController,
            IProjectInfoController projectInfoController,
            IRevitLinkInstanceController revitLinkInstanceController,
            ISpatialElementController spatialElementController,
            IViewController viewController,
            DocumentChangedEvent documentChangedEvent)
        {
            AssemblyInstanceController = assemblyInstanceController;
            AssemblyTypeController = assemblyTypeController;
            CategoryController = categoryController;
            DefinitionController = definitionController;
            DocumentController = documentController;
            ElementController = elementController;
            ExtensibleStorageController = extensibleStorageController;
            FamilyInstanceController = familyInstanceController;
            FamilyInstanceSpatialElementController = familyInstanceSpatialElementController;
            FamilySymbolController = familySymbolController;
            FilterController = filterController;
            // The assignments are not in parameter order (Group comes before Intersection here),
            // which is harmless because each value goes to its own named property.
            GroupController = groupController;
            GroupTypeController = groupTypeController;
            IntersectionController = intersectionController;
            LevelController = levelController;
            ManagementController = managementController;
            ParameterController = parameterController;
            ProjectInfoController = projectInfoController;
            RevitLinkInstanceController = revitLinkInstanceController;
            SpatialElementController = spatialElementController;
            ViewController = viewController;
            DocumentChangedEvent = documentChangedEvent;
        }
    }
}
