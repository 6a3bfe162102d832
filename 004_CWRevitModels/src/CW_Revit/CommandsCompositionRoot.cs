/*
 * Binds the add-in's command handlers in a LightInject registry, each to the closed
 * ICommandHandler<T> for its command type, so a caller can resolve a handler knowing only the
 * command. Every binding uses PerContainerLifetime: the container creates one instance on first
 * resolve and hands back that same instance afterwards, so any field a handler keeps lives on
 * across commands. Compose runs when CompositionRoot passes this type to RegisterFrom.
 */
using CW_Revit.Models.AssemblyInstances;
using CW_Revit.Models.AssemblyTypes;
using CW_Revit.Models.Categories;
using CW_Revit.Models.Definitions;
using CW_Revit.Models.Documents;
using CW_Revit.Models.Elements;
using CW_Revit.Models.ExtensibleStorage;
using CW_Revit.Models.FamilyInstances;
using CW_Revit.Models.FamilyInstanceSpatialElements;
using CW_Revit.Models.FamilySymbols;
using CW_Revit.Models.Filters;
using CW_Revit.Models.Levels;
using CW_Revit.Models.Management;
using CW_Revit.Models.Parameters;
using CW_Revit.Models.ProjectInfo;
using CW_Revit.Models.RevitLinkInstances;
using CW_Revit.Models.SpatialElements;
using CW_Revit.Models.Views;
using LightInject;
using RevitInteractionContracts;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Response;


namespace CW_Revit
{
    /// <summary>
    /// Unlike the query registrations, each command handler here is keyed by the command type
    /// alone, with no result type in the key.
    /// </summary>
    public class CommandsCompositionRoot : ICompositionRoot
    {

        /// <summary>
        /// Only records registrations and constructs no handler, so a handler whose dependencies
        /// cannot be resolved fails on its first resolve, not while this method runs.
        /// </summary>
        public void Compose(IServiceRegistry serviceRegistry)
        {
            //Command
            serviceRegistry.Register<ICommandHandler<DeleteElementCommand>, DeleteElementCommandHandler>(new PerContainerLifetime());
            //ExtensibleStorage
            serviceRegistry.Register<ICommandHandler<ExtensibleStorageCommand>, ExtensibleStorageCommandHandler>(new PerContainerLifetime());
            //ExtensibleStorage
            serviceRegistry.Register<ICommandHandler<CreateSchemaCommand>, CreateSchemaCommandHandler>(new PerContainerLifetime());
            //ExtensibleStorage
            serviceRegistry.Register<ICommandHandler<DeleteSchemaCommand>, DeleteSchemaCommandHandler>(new PerContainerLifetime());
            //SyncCommand
            serviceRegistry.Register<ICommandHandler<SyncCommand>, SyncCommandHandler>(new PerContainerLifetime());
            //ClearWorkQueueCommand
            serviceRegistry.Register<ICommandHandler<ClearWorkQueueCommand>, ClearWorkQueueCommandHandler>(new PerContainerLifetime());

            //ParameterCopyCommand
            serviceRegistry.Register<ICommandHandler<ParameterCopyCommand>, ParameterCopyCommandHandler>(new PerContainerLifetime());

            // Active view
            serviceRegistry.Register<ICommandHandler<ActiveViewCommand>, ActiveViewCommandHandler>(new PerContainerLifetime());

            //ZoomToCommand
            serviceRegistry.Register<ICommandHandler<ZoomToElementCommand>, ZoomToElementCommandHandler>(new PerContainerLifetime());

        }
    }
}
