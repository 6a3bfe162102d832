/*
 * Wires the Revit interaction library into a LightInject container when the container calls
 * Compose. The query and command executors are built on the registry itself, so they can resolve
 * further services through it. Each contracts executor interface is forwarded to the library's own
 * executor registration. The Revit interactors and the value savers and readers get one instance
 * per scope, while the executors and the extensible storage handler are created anew on each
 * request. The savers share one interface, as do the readers, and they are told apart only by the
 * names given at registration.
 */
using Autodesk.Revit.UI;
using LightInject;
using RevitInteractionLibrary.Command;
using RevitInteractionLibrary.ExtensibleStorage;
using RevitInteractionLibrary.Query;
using RevitInteractionLibrary.RevitInteractors;
using IElementRevitInteractor = RevitInteractionContracts.RevitInteractors.IElementRevitInteractor;

namespace RevitInteractionLibrary
{
    /// <summary>
    /// Implementing ICompositionRoot lets a LightInject container, for example through
    /// RegisterFrom, create this class and run Compose on it.
    /// </summary>
    public class CompositionRoot : ICompositionRoot
    {
        /// <summary>
        /// Compose only records registrations. Every factory lambda and constructor runs later,
        /// when a service is first resolved, so a broken registration fails at resolve time and not
        /// here.
        /// </summary>
        public void Compose(IServiceRegistry serviceRegistry)
        {
            // The lambda ignores its factory argument and captures serviceRegistry cast to
            // IServiceFactory, so the executor always resolves through the composed registry
            // rather than the factory handed to the lambda. The cast holds only when the registry
            // also implements IServiceFactory, as LightInject's ServiceContainer does; otherwise
            // it throws InvalidCastException at the first resolve. With no lifetime given, each
            // request builds a new executor.
            serviceRegistry.Register<IQueryExecutor>(factory => new QueryExecutor((IServiceFactory)serviceRegistry));
            // Same pattern as the query executor: transient, built on the captured registry, with
            // the same IServiceFactory precondition.
            serviceRegistry.Register<ICommandExecutor>(factory => new CommandExecutor((IServiceFactory)serviceRegistry));
            // The same executors serve the contracts' async interfaces that 004's services inject.
            serviceRegistry.Register<RevitInteractionContracts.Query.IQueryExecutor>(factory => factory.GetInstance<IQueryExecutor>());
            // Like the query forwarding above, this compiles only because the library interface
            // converts to the contracts interface. Each contracts request triggers a second
            // resolve, so it yields a fresh transient executor and not a shared one.
            serviceRegistry.Register<RevitInteractionContracts.Command.ICommandExecutor>(factory => factory.GetInstance<ICommandExecutor>());
            // revit iteractors
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IAssemblyInstanceRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.AssemblyInstanceRevitInteractor>(new PerScopeLifetime());
            // PerScopeLifetime gives each scope its own interactor, shared by every service
            // resolved in that scope and disposed with the scope if it is disposable. LightInject
            // needs an open scope to resolve these, so callers must begin a scope first.
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IAssemblyTypeRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.AssemblyTypeRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.ICategoryRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.CategoryRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IDefinitionRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.DefinitionRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IDocumentRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.DocumentRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IElementRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.ElementRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IExtensibleStorageRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.ExtensibleStorageRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IFamilyInstanceRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.FamilyInstanceRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IFamilyInstanceSpatialElementRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.FamilyInstanceSpatialElementRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IFamilySymbolRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.FamilySymbolRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IFilterRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.FilterRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IGroupRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.GroupRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IGroupTypeRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.GroupTypeRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IIntersectionRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.IntersectionRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.ILevelRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.LevelRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IManagementRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.ManagementRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IParameterRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.ParameterRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IProjectInfoRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.ProjectInfoRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IRevitLinkInstanceRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.RevitLinkInstanceRevitInteractor>(new PerScopeLifetime());
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.SpatialElementRevitInteractor>(new PerScopeLifetime());
            // A new interactor follows the same shape, contracts interface first and library class
            // second, so that services injecting the contracts type are served by this library's
            // implementation.
            serviceRegistry.Register<RevitInteractionContracts.RevitInteractors.IViewRevitInteractor,
                RevitInteractionLibrary.RevitInteractors.ViewRevitInteractor>(new PerScopeLifetime());
            // es interaction
            serviceRegistry.Register<IExtensibleStorageHandler, ExtensibleStorageHandler>();
            // Each saver is registered under IValueSaver with a name equal to its class name.
            // GetInstance<IValueSaver>("BoolSaver") returns a BoolSaver, while
            // GetAllInstances<IValueSaver>() returns all thirteen. Reusing a name would let the
            // later registration replace the earlier one. The handler registered just above has no
            // lifetime, so it is transient.
            serviceRegistry.Register(typeof(IValueSaver), typeof(BoolSaver), "BoolSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(ByteSaver), "ByteSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(DoubleSaver), "DoubleSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(ElementIdSaver), "ElementIdSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(EnumSaver), "EnumSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(ExtensibleStorageSaver), "ExtensibleStorageSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(FloatSaver), "FloatSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(GuidSaver), "GuidSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(IntSaver), "IntSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(ShortSaver), "ShortSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(StringSaver), "StringSaver", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueSaver), typeof(UvSaver), "UvSaver", new PerScopeLifetime());
            // XyzSaver is the last of the thirteen savers; any saver added after it needs a unique
            // name to stay separately resolvable.
            serviceRegistry.Register(typeof(IValueSaver), typeof(XyzSaver), "XyzSaver", new PerScopeLifetime());
            // The readers mirror the savers one for one with the same thirteen stems. A saver name
            // maps to its reader by swapping the suffix, for example "DoubleSaver" to
            // "DoubleReader", and each reader also lives per scope.
            serviceRegistry.Register(typeof(IValueReader), typeof(BoolReader), "BoolReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(ByteReader), "ByteReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(DoubleReader), "DoubleReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(ElementIdReader), "ElementIdReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(EnumReader), "EnumReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(ExtensibleStorageReader), "ExtensibleStorageReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(FloatReader), "FloatReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(GuidReader), "GuidReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(IntReader), "IntReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(ShortReader), "ShortReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(StringReader), "StringReader", new PerScopeLifetime());
            serviceRegistry.Register(typeof(IValueReader), typeof(UvReader), "UvReader", new PerScopeLifetime());
            // A newly stored value type needs both a saver and a reader registered here under
            // matching stems, so that the two name lists stay parallel.
            serviceRegistry.Register(typeof(IValueReader), typeof(XyzReader), "XyzReader", new PerScopeLifetime());
        }
    }
}
