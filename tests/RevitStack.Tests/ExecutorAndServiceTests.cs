using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using Autodesk.Revit.DB;
using Autodesk.Revit.UI;
using LightInject;
using RevitInteractionContracts;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using Xunit;

namespace RevitStack.Tests
{
    /// <summary>
    /// The middle of the stack: the container built from CW_API's root, the executors joined in
    /// 001, 004's services and handlers, on a stand-in document.
    /// </summary>
    public class ExecutorAndServiceTests
    {
        private static Document NewDocument(string title)
        {
            var document = new Document(title);
            var level = document.Add(new Level("Level 1", 0));
            document.Add(new Level("Level 2", 3));
            document.Add(new ViewPlan("Plan 1", level));
            ExternalCommandHolder.ExternalCommand = new ExternalCommandData(new UIApplication(new UIDocument(document)));
            return document;
        }

        private static ServiceContainer NewContainer()
        {
            var container = new ServiceContainer();
            container.RegisterFrom<CW_API.CompositionRoot>();
            return container;
        }

        /// <summary>
        /// Interactors whose signatures carry WPF's Point3D: under Mono their classes can't load, and
        /// a failed attempt breaks later registrations of them in the same process.
        /// </summary>
        private static readonly string[] WpfInteractors =
        {
            nameof(IAssemblyInstanceRevitInteractor), nameof(IFamilyInstanceRevitInteractor),
            nameof(IGroupRevitInteractor), nameof(IIntersectionRevitInteractor)
        };

        [Fact]
        public void EveryQueryAndCommand_FindsItsRegisteredHandler()
        {
            var container = NewContainer();
            var types = typeof(CW_Revit.CompositionRoot).Assembly.GetTypes();
            var registered = new HashSet<Type>(container.AvailableServices.Select(s => s.ServiceType));

            // The key the query executor builds: the query's runtime type and its IQuery<TResult>.
            foreach (var query in types.Where(t => !t.IsInterface))
            foreach (var result in query.GetInterfaces().Where(i => i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IQuery<>)))
                Assert.True(registered.Contains(typeof(IQueryHandler<,>).MakeGenericType(query, result.GetGenericArguments()[0])), query.Name);

            foreach (var handler in types)
            foreach (var command in handler.GetInterfaces().Where(i => i.IsGenericType && i.GetGenericTypeDefinition() == typeof(ICommandHandler<>)))
                Assert.True(registered.Contains(command), handler.Name);

            // Each handler and the interactors it takes resolve inside a scope.
            var handlers = container.AvailableServices
                .Where(s => s.ServiceType.IsGenericType && (s.ServiceType.GetGenericTypeDefinition() == typeof(IQueryHandler<,>) || s.ServiceType.GetGenericTypeDefinition() == typeof(ICommandHandler<>)))
                .Where(s => !s.ImplementingType.GetConstructors().Single().GetParameters().Any(p => WpfInteractors.Contains(p.ParameterType.Name)))
                .ToList();
            using (container.BeginScope())
                foreach (var handler in handlers)
                    Assert.NotNull(container.GetInstance(handler.ServiceType));
        }

        [Fact]
        public async Task ControllerValues_ReachTheDocument()
        {
            var document = NewDocument("Project1");
            var byUniqueId = document.Add(new Level("Level 3", 6));
            var byId = document.Add(new Level("Level 4", 9));
            var container = NewContainer();
            using (container.BeginScope())
            {
                var elements = container.GetInstance<IElementController>();
                await elements.Delete(byUniqueId.UniqueId);
                Assert.Null(document.GetElement(byUniqueId.UniqueId));
                await elements.Delete(byId.Id.IntegerValue);
                Assert.Null(document.GetElement(byId.UniqueId));

                Assert.Equal("Project1", (await container.GetInstance<IDocumentController>().Get("Project1")).Title);
            }
        }

        [Fact]
        public async Task ElementsByCategory_FollowTheDocumentsCategories()
        {
            NewDocument("Project1");
            var container = NewContainer();
            using (container.BeginScope())
            {
                var elements = container.GetInstance<IElementController>();

                var levels = (await elements.GetElementsInCategories("Project1", "Levels")).ToList();
                Assert.Equal(new[] { "Level 1", "Level 2" }, levels.Select(e => e.Name));
                var others = await elements.GetElementsInCategories(new[] { "Project1" }, "Levels", inverted: true);
                Assert.Contains("Plan 1", others.Select(e => e.Name));
                Assert.DoesNotContain(others, e => e.Name.StartsWith("Level "));

                // Ids are unique ids or ElementIds; Levels is an annotation category, Views internal.
                var plan = others.Single(e => e.Name == "Plan 1");
                var ids = new[] { levels[0].UniqueId, levels[1].Id.ToString(), plan.UniqueId };
                var kept = await elements.FilterElementsByCategoryTypes("Project1", ids, new[] { CW_CategoryType.Annotation });
                Assert.Equal(levels.Select(e => e.UniqueId), kept.Select(e => e.UniqueId));

                var minimal = await elements.GetMinimal("Project1", plan.UniqueId);
                Assert.Equal(plan.Id, minimal.Id);
                Assert.Equal(plan.Id, (await elements.GetMinimal("Project1", plan.Id)).Id);
            }
        }

        [Fact]
        public async Task HandlersPerContainer_AnswerFromEachNewScopesDocument()
        {
            var container = NewContainer();
            NewDocument("First");
            using (container.BeginScope())
                Assert.Equal("First", (await container.GetInstance<IDocumentController>().Get("")).Title);

            NewDocument("Second");
            using (container.BeginScope())
                Assert.Equal("Second", (await container.GetInstance<IDocumentController>().Get("")).Title);
        }
    }
}
