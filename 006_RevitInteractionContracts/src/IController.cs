using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Events;

namespace RevitInteractionContracts
{
    /// <summary>
    /// The facade a caller resolves: every controller plus the document-changed event.
    /// </summary>
    public interface IController
    {
        IAssemblyInstanceController AssemblyInstanceController { get; }
        IAssemblyTypeController AssemblyTypeController { get; }
        ICategoryController CategoryController { get; }
        IDefinitionController DefinitionController { get; }
        IDocumentController DocumentController { get; }
        IElementController ElementController { get; }
        IExtensibleStorageController ExtensibleStorageController { get; }
        IFamilyInstanceController FamilyInstanceController { get; }
        IFamilyInstanceSpatialElementController FamilyInstanceSpatialElementController { get; }
        IFamilySymbolController FamilySymbolController { get; }
        IFilterController FilterController { get; }
        IIntersectionController IntersectionController { get; }
        IGroupController GroupController { get; }
        IGroupTypeController GroupTypeController { get; }
        ILevelController LevelController { get; }
        IManagementController ManagementController { get; }
        IParameterController ParameterController { get; }
        IProjectInfoController ProjectInfoController { get; }
        IRevitLinkInstanceController RevitLinkInstanceController { get; }
        ISpatialElementController SpatialElementController { get; }
        IViewController ViewController { get; }
        DocumentChangedEvent DocumentChangedEvent { get; }
    }
}
