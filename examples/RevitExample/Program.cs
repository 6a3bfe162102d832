// The host's part, which Revit and an add-in command do for the library in real use: build a
// document (here with the Revit API stand-in of stubs/RevitAPI), hand its ExternalCommandData to
// ExternalCommandHolder, create the work queue on the API thread, compose the LightInject container
// from the composition roots, open a scope, resolve the controllers and call them (and run the queue
// for a request made on another thread). Every result printed is computed from the document below.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.Architecture;
using Autodesk.Revit.DB.Mechanical;
using Autodesk.Revit.UI;
using LightInject;
using RevitInteractionContracts;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.Requests;

namespace RevitExample
{
    /// <summary>A small office: two levels, two rooms and a space, furniture and a lamp, a group, an
    /// assembly, plans and a sheet, project and shared parameters, and a linked structural model.</summary>
    public class OfficeModel
    {
        public static readonly Guid LoadGuid = new Guid("5d0a3c8e-2f4b-4a61-9a2e-0c7b7f1d2e11");
        public Document Document, Link;
        public Level Level1, Level2, LinkLevel;
        public FamilySymbol Desk, Chair, Lamp;
        public FamilyInstance Desk1, Desk2, Chair1, Lamp1;
        public Room Office, Meeting;
        public Space OfficeSpace;
        public GroupType DeskSet;
        public Group DeskSetGroup;
        public AssemblyType Workstation;
        public AssemblyInstance WorkstationAssembly;
        public ViewPlan Plan1, Plan2;
        public RevitLinkType LinkType;
        public InternalDefinition AssetTag, Cost;
        public ExternalDefinition Load;

        public static Solid Box(double x0, double y0, double z0, double x1, double y1, double z1)
        {
            var loop = new CurveLoop();
            var corners = new[] { new XYZ(x0, y0, z0), new XYZ(x1, y0, z0), new XYZ(x1, y1, z0), new XYZ(x0, y1, z0) };
            for (var i = 0; i < 4; i++) loop.Append(Line.CreateBound(corners[i], corners[(i + 1) % 4]));
            return GeometryCreationUtilities.CreateExtrusionGeometry(new List<CurveLoop> { loop }, XYZ.BasisZ, z1 - z0);
        }

        private FamilyInstance Place(FamilySymbol symbol, double x, double y, double z, Level level, string tag)
        {
            var instance = Document.Add(new FamilyInstance(symbol, new XYZ(x, y, z), level));
            instance.SetGeometry(Box(x - 1, y - 1, z, x + 1, y + 1, z + 1));
            if (tag != null) instance.InitParameter(AssetTag, tag);
            return instance;
        }

        public static OfficeModel Build()
        {
            var m = new OfficeModel();
            m.Link = new Document("Structure", "C:/Projects/Structure.rvt");
            m.LinkLevel = m.Link.Add(new Level("Structural Level 2", 10.5));
            m.Link.Add(new Level("Foundation", -3));

            var d = m.Document = new Document("Office", "C:/Projects/Office.rvt") { IsWorkshared = true, CentralModelPath = "//server/Projects/Office.rvt" };
            var furniture = d.AddCategory("Furniture");
            var lighting = d.AddCategory("Lighting Fixtures");
            m.AssetTag = new InternalDefinition("Asset Tag", ParameterType.Text);
            m.Cost = new InternalDefinition("Cost", ParameterType.Number);
            m.Load = new ExternalDefinition("Load", LoadGuid, ParameterType.Number, "Electrical load in W");
            var both = new CategorySet(); both.Insert(furniture); both.Insert(lighting);
            var lights = new CategorySet(); lights.Insert(lighting);
            var furnitureOnly = new CategorySet(); furnitureOnly.Insert(furniture);
            d.ParameterBindings.Insert(m.AssetTag, new InstanceBinding(both));
            d.ParameterBindings.Insert(m.Load, new InstanceBinding(lights));
            d.ParameterBindings.Insert(m.Cost, new TypeBinding(furnitureOnly));

            m.Level1 = d.Add(new Level("Level 1", 0));
            m.Level2 = d.Add(new Level("Level 2", 10));
            m.Desk = d.Add(new FamilySymbol(furniture, "Desk", "1200x600"));
            m.Chair = d.Add(new FamilySymbol(furniture, "Chair", "Standard"));
            m.Lamp = d.Add(new FamilySymbol(lighting, "Ceiling Lamp", "60W"));
            m.Desk.InitParameter(m.Cost, 250.0);
            m.Chair.InitParameter(m.Cost, 80.0);
            m.Desk.Activate();

            m.Office = d.Add(new Room("101", "Office", m.Level1, Box(0, 0, 0, 20, 15, 10), new XYZ(10, 7.5, 0)));
            m.Meeting = d.Add(new Room("102", "Meeting", m.Level1, Box(20, 0, 0, 35, 15, 10), new XYZ(27, 7.5, 0)));
            m.OfficeSpace = d.Add(new Space("S-101", "Office space", m.Level1, Box(0, 0, 0, 20, 15, 10), new XYZ(10, 7.5, 0)));
            m.Desk1 = m.Place(m.Desk, 5, 5, 0, m.Level1, "A-001");
            m.Chair1 = m.Place(m.Chair, 6, 7, 0, m.Level1, "A-002");
            m.Desk2 = m.Place(m.Desk, 25, 5, 0, m.Level1, "A-003");
            m.Lamp1 = m.Place(m.Lamp, 10, 7, 9, null, "L-001");
            m.Lamp1.InitParameter(m.Load, 60.0);
            m.Desk1.InitParameter(BuiltInParameter.ALL_MODEL_INSTANCE_COMMENTS, "window side");
            m.Chair1.CheckedOutBy = "alice";

            m.DeskSet = d.Add(new GroupType("Desk set"));
            m.DeskSetGroup = d.Add(new Group(m.DeskSet, new XYZ(5, 5, 0), new[] { m.Desk1.Id, m.Chair1.Id }));
            m.Workstation = d.Add(new AssemblyType("Workstation", furniture));
            m.WorkstationAssembly = d.Add(new AssemblyInstance(m.Workstation, new XYZ(25, 5, 0), new[] { m.Desk2.Id }));

            m.Plan1 = d.Add(new ViewPlan("Level 1", m.Level1));
            m.Plan2 = d.Add(new ViewPlan("Level 2", m.Level2));
            d.Add(new ViewSheet("A101", "Furniture plan"));
            m.LinkType = d.Add(new RevitLinkType("Structure.rvt"));
            d.Add(new RevitLinkInstance(m.LinkType, m.Link));
            return m;
        }
    }

    public static class Program
    {
        /// <summary>The host's composition: the API's and the library's roots in one container.</summary>
        public static ServiceContainer Compose()
        {
            var container = new ServiceContainer();
            container.RegisterFrom<CW_API.CompositionRoot>();
            container.RegisterFrom<RevitInteractionLibrary.CompositionRoot>();
            return container;
        }

        public static int Main()
        {
            var m = OfficeModel.Build();
            var uiDocument = new UIDocument(m.Document);
            var uiApplication = new UIApplication(uiDocument);
            ExternalCommandHolder.ExternalCommand = new ExternalCommandData(uiApplication);
            using (new RevitInteractionLibrary.WorkQueue())
            using (var container = Compose())
            using (container.BeginScope())
            {
                var doc = container.GetInstance<IDocumentController>();
                var project = container.GetInstance<IProjectInfoController>();
                var links = container.GetInstance<IRevitLinkInstanceController>();
                var categories = container.GetInstance<ICategoryController>();
                var definitions = container.GetInstance<IDefinitionController>();
                var parameters = container.GetInstance<IParameterController>();
                var levels = container.GetInstance<ILevelController>();
                var symbols = container.GetInstance<IFamilySymbolController>();
                var instances = container.GetInstance<IFamilyInstanceController>();
                var groupTypes = container.GetInstance<IGroupTypeController>();
                var groups = container.GetInstance<IGroupController>();
                var assemblyTypes = container.GetInstance<IAssemblyTypeController>();
                var assemblies = container.GetInstance<IAssemblyInstanceController>();
                var spatial = container.GetInstance<ISpatialElementController>();
                var instancesInRooms = container.GetInstance<IFamilyInstanceSpatialElementController>();
                var filter = container.GetInstance<IFilterController>();
                var views = container.GetInstance<IViewController>();
                var elements = container.GetInstance<IElementController>();
                var management = container.GetInstance<IManagementController>();
                var storage = container.GetInstance<IExtensibleStorageController>();
                var assetTagId = m.AssetTag.Id.IntegerValue;
                var office = new[] { "Office" };

                Run("documents", () => doc.Get());
                Run("project information", () => project.Get(""));
                Run("link instances", () => links.Get(""));
                Run("categories with elements", () => categories.Get("", true));
                Run("definition by name", () => definitions.Get("", "Asset Tag"));
                Run("instance definitions", () => definitions.GetAllInstanceDefinitions(""));
                Run("type definitions", () => definitions.GetAllTypeDefinitions(""));
                Run("built-in definitions of Furniture", () => definitions.GetAllBuiltInParameterDefinitions("", new[] { "Furniture" }));
                Run("definitions within Furniture", () => definitions.GetDefinitionsWithinCategories("", new[] { "Furniture" }));
                Run("parameters of desk 1", () => parameters.GetElementParameters("", m.Desk1.UniqueId));
                Run("Asset Tag of desk 1", () => parameters.Get("", m.Desk1.UniqueId, "Asset Tag"));
                Run("number of room 101 by built-in parameter", () => parameters.Get("", m.Office.UniqueId, CW_BuiltInParameter.ROOM_NUMBER));
                Run("a Load parameter", () => parameters.Get("", "Load"));
                Run("Asset Tag values", () => parameters.GetParameterVariations("", assetTagId));
                Run("values of the shared Load parameter by GUID", () => parameters.GetParameterVariations("", OfficeModel.LoadGuid));
                Run("set desk 2 Asset Tag", () => parameters.Set(new SetParameterRequest { ElementId = m.Desk2.UniqueId, ParameterId = "Asset Tag", Value = "A-010" }));
                Run("copy Comments desk 1 -> desk 2", async () =>
                {
                    await parameters.CopyParameters(new CopyParameterRequest { FromElementDocumentTitle = "", FromElementUniqueId = m.Desk1.UniqueId, FromParameterName = "ALL_MODEL_INSTANCE_COMMENTS", ToElementUniqueId = m.Desk2.UniqueId, ToParameterName = "ALL_MODEL_INSTANCE_COMMENTS" });
                    return await parameters.Get("", m.Desk2.UniqueId, "Comments");
                });
                Run("instance parameters of the desk type", () => parameters.GetSymbolInstanceParameters("", m.Desk.Id.IntegerValue));
                Run("storage of ROOM_NUMBER", () => parameters.GetBuiltInParameterStorageType(CW_BuiltInParameter.ROOM_NUMBER));
                Run("levels", () => levels.GetLight(""));
                Run("level matching the link's Structural Level 2", () => levels.GetMatching("Structure", m.LinkLevel.Id.IntegerValue));
                Run("level id of the lamp", () => levels.GetElementLevelId("", m.Lamp1.UniqueId));
                Run("the lamp's level in the current document", () => levels.GetElementLevelInCurrentDocumentLight("", m.Lamp1.UniqueId));
                Run("family symbols", () => symbols.GetLight(""));
                Run("desk type has instances", () => symbols.SymbolHasInstances("", m.Desk.Id.IntegerValue));
                Run("desks (minimal)", () => instances.GetBySymbolIdMinimal("", m.Desk.Id.IntegerValue));
                Run("group types", () => groupTypes.GetLight(""));
                Run("groups of Desk set (minimal)", () => groups.GetByGroupTypeMinimal("", m.DeskSet.Id.IntegerValue));
                Run("assembly types", () => assemblyTypes.GetLight(""));
                Run("Workstation assemblies (minimal)", () => assemblies.GetByTypeMinimal("", m.Workstation.Id.IntegerValue));
                Run("rooms and spaces (minimal)", () => spatial.GetMinimal(""));
                Run("room parameters", () => spatial.GetRoomParameters(""));
                Run("instances in room 101", () => spatial.FilterElementByRoomNumber("", new[] { m.Desk1.UniqueId, m.Desk2.UniqueId, m.Chair1.UniqueId }, "101"));
                Run("room / space number of desk 1", async () => await spatial.GetElementRoomNumber("", m.Desk1.UniqueId) + " / " + await spatial.GetElementSpaceNumber("", m.Desk1.UniqueId));
                Run("Furniture with Asset Tag beginning A-00 (minimal)", () => filter.GetMinimal(office,
                    new[] { new Filter { ParameterName = "Asset Tag", Operator = OperatorType.And, CompareMethod = CompareType.BeginsWith, StorageType = CW_StorageType.String, Value = "A-00" } }, new[] { "Furniture" }));
                Run("view plans", () => views.GetAllViewPlansLight(""));
                Run("activate Level 2", async () => { await views.SetActiveView(m.Plan2.UniqueId); return await views.GetActiveViewLight(); });
                Run("zoom to the lamp", async () => { await views.ZoomToElement("", m.Lamp1.UniqueId, 5); return string.Join(" to ", uiDocument.GetOpenUIViews().Last().ZoomCorners.Select(p => p.ToString())); });
                Run("type of desk 1", () => elements.GetElementType("", m.Desk1.UniqueId));
                Run("checkout status", () => elements.GetWorksharingStatus("", new[] { m.Desk1.UniqueId, m.Chair1.UniqueId }));
                Run("delete the meeting room", async () => { await elements.Delete(m.Meeting.UniqueId); return await spatial.GetMinimal(""); });
                Run("synchronize with central", async () => { await management.Sync(true, true, false, "example"); return m.Document.Synchronizations.Last().Comment; });
                Run("requests from another thread wait in the work queue, or are cleared", () =>
                {
                    var cleared = FromAnotherThread(() => parameters.Set(new SetParameterRequest { ElementId = m.Desk1.UniqueId, ParameterId = "Asset Tag", Value = "A-100" }));
                    management.ClearWorkQueue().Wait();
                    var read = FromAnotherThread(() => parameters.Get("", m.Desk1.UniqueId, "Asset Tag"));
                    var waiting = read.Status;
                    ExternalEvent.RunRaised(uiApplication); // Revit's part: it runs the raised queue on its API thread
                    Task.WhenAny(cleared).Wait();
                    return Task.FromResult($"set {cleared.Status}; read {waiting} until the queue ran, then {read.Result.Value}");
                });
                Run("Filter schema exists", () => storage.SchemaExists(new Guid("b3406cb7-abed-4ddf-8f4a-3d15ae73be21")));
                // These carry Point3D (WPF PresentationCore) in their results or signatures.
                Run("family instances (light)", () => instances.GetLight(""));
                Run("rooms and spaces (light)", () => spatial.Get(""));
                Run("instances inside space S-101", () => instancesInRooms.Get("", m.OfficeSpace.UniqueId));
                Run("create the Filter schema", async () => { await storage.Create("", new Filter()); return await storage.SchemaExists(new Guid("b3406cb7-abed-4ddf-8f4a-3d15ae73be21")); });
                Run("intersection controller", () => Task.FromResult(container.GetInstance<IIntersectionController>()));
            }
            return 0;
        }

        /// <summary>Makes the call as a modeless window or a task does: on another thread.</summary>
        public static T FromAnotherThread<T>(Func<T> call)
        {
            var result = default(T);
            var thread = new System.Threading.Thread(() => result = call());
            thread.Start();
            thread.Join();
            return result;
        }

        private static void Run<T>(string job, Func<Task<T>> call)
        {
            Console.WriteLine(job + ":");
            try
            {
                var result = call().GetAwaiter().GetResult();
                if (result is IEnumerable list && !(result is string))
                {
                    var items = list.Cast<object>().ToList();
                    Console.WriteLine("  " + items.Count + " item(s)");
                    foreach (var item in items) Console.WriteLine("  - " + Describe(item));
                }
                else Console.WriteLine("  " + Describe(result));
            }
            catch (Exception e)
            {
                while (e.InnerException != null) e = e.InnerException;
                Console.WriteLine("  cannot run here: " + e.GetType().Name + ": " + e.Message.Split('\n')[0]);
            }
        }

        /// <summary>The simple properties of a result (the long unique ids left out).</summary>
        private static string Describe(object o)
        {
            if (o == null) return "(null)";
            var type = o.GetType();
            if (type.IsPrimitive || type.IsEnum || o is string) return o.ToString();
            var parts = type.GetProperties()
                .Where(p => !p.Name.Contains("UniqueId") && p.Name != "OwnerId" && p.GetIndexParameters().Length == 0)
                .Select(p => new { p.Name, Value = p.GetValue(o) })
                .Where(p => p.Value != null && !(p.Value is Guid g && g == Guid.Empty))
                .Select(p => p.Name + "=" + Short(p.Value));
            return type.Name + " { " + string.Join(", ", parts) + " }";
        }

        private static string Short(object value)
        {
            if (value is RevitInteractionContracts.Models.CW_ElementId id) return id.IntegerValue.ToString();
            if (value is RevitInteractionContracts.Models.CW_Definition def) return def.Name;
            if (value is string || value is Guid || value.GetType().IsPrimitive || value.GetType().IsEnum) return value.ToString();
            if (value is IEnumerable e) return "[" + string.Join(",", e.Cast<object>().Select(x => x is string || x.GetType().IsPrimitive ? x.ToString() : x.GetType().Name)) + "]";
            return value.GetType().Name;
        }
    }
}
