using System;
using LightInject;

namespace RevitInteractionContracts
{
    /// <summary>
    /// Registers the executors behind Query.IQueryExecutor and Command.ICommandExecutor. They and
    /// the interactors their handlers call are implemented in RevitInteractionLibrary, which builds
    /// on these contracts and so is not referenced from here: its composition root is found by
    /// name and registered like any other. LightInject runs each composition root type once per
    /// container, so a host that also registers RevitInteractionLibrary.CompositionRoot gets the
    /// same registrations.
    /// </summary>
    public class CompositionRoot : ICompositionRoot
    {
        public void Compose(IServiceRegistry serviceRegistry)
        {
            var libraryRoot = Type.GetType("RevitInteractionLibrary.CompositionRoot, RevitInteractionLibrary", true);
            typeof(IServiceRegistry).GetMethod(nameof(IServiceRegistry.RegisterFrom), Type.EmptyTypes)
                .MakeGenericMethod(libraryRoot)
                .Invoke(serviceRegistry, null);
        }
    }
}
