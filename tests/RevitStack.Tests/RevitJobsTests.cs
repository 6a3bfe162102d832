using System;
using System.Linq;
using System.Threading.Tasks;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using Autodesk.Revit.UI;
using LightInject;
using RevitExample;
using RevitInteractionContracts;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Requests;
using Xunit;

namespace RevitStack.Tests
{
    /// <summary>The host's part as the example does it, around a document the test builds.</summary>
    internal sealed class RevitHost : IDisposable
    {
        private readonly ServiceContainer m_container = Program.Compose();
        private readonly Scope m_scope;
        public readonly OfficeModel M;
        public readonly UIDocument UI;

        public RevitHost()
        {
            M = OfficeModel.Build();
            UI = new UIDocument(M.Document);
            ExternalCommandHolder.ExternalCommand = new ExternalCommandData(new UIApplication(UI));
            m_scope = m_container.BeginScope();
        }

        public T Get<T>() => m_container.GetInstance<T>();

        public void Dispose()
        {
            m_scope.Dispose();
            m_container.Dispose();
        }
    }

    /// <summary>One test per job that runs under Mono, through the controllers as the example joins them.</summary>
    public class RevitJobsTests
    {
        [Fact]
        public async Task Documents_ListTheLinkThenTheActiveDocument()
        {
            using (var h = new RevitHost())
            {
                var documents = (await h.Get<IDocumentController>().Get()).ToList();
                Assert.Equal(new[] { "Structure", "Office" }, documents.Select(d => d.Title));
                Assert.True(documents[0].IsLinked);
                Assert.Equal("//server/Projects/Office.rvt", documents[1].Path);
            }
        }

        [Fact]
        public async Task ProjectInfoAndLinks_AreReadFromTheDocument()
        {
            using (var h = new RevitHost())
            {
                Assert.Equal(h.M.Document.ProjectInformation.Id.IntegerValue, (await h.Get<IProjectInfoController>().Get("")).Id.IntegerValue);
                h.M.LinkType.IsLoaded = false;
                Assert.False((await h.Get<IRevitLinkInstanceController>().Get("")).Single().IsLoaded);
            }
        }

        [Fact]
        public async Task Categories_WithElementsLeaveOutEmptyOnes()
        {
            using (var h = new RevitHost())
            {
                h.M.Document.AddCategory("Doors");
                var categories = h.Get<ICategoryController>();
                Assert.DoesNotContain("Doors", (await categories.Get("", true)).Select(c => c.Name));
                Assert.Contains("Doors", (await categories.Get("", false)).Select(c => c.Name));
            }
        }

        [Fact]
        public async Task Definitions_ByNameByBindingAndWithinCategories()
        {
            using (var h = new RevitHost())
            {
                var definitions = h.Get<IDefinitionController>();
                Assert.Equal(h.M.AssetTag.Id.IntegerValue, ((CW_InternalDefinition)await definitions.Get("", "Asset Tag")).Id.IntegerValue);
                Assert.Equal(new[] { "Asset Tag", "Load" }, (await definitions.GetAllInstanceDefinitions("")).Select(d => d.Name));
                Assert.Equal(new[] { "Cost" }, (await definitions.GetAllTypeDefinitions("")).Select(d => d.Name));
                Assert.Contains("Mark", (await definitions.GetAllBuiltInParameterDefinitions("", new[] { "Furniture" })).Select(d => d.Name));
                // A built-in parameter that no element carries has no definition to give.
                Assert.Null(await definitions.Get("", (int)BuiltInParameter.SPACE_ASSOC_ROOM_NUMBER));
                var common = (await definitions.GetDefinitionsWithinCategories("", new[] { "Furniture", "Lighting Fixtures" })).Select(d => d.Name).ToList();
                Assert.Contains("Asset Tag", common);
                Assert.DoesNotContain("Cost", common);
            }
        }

        [Fact]
        public async Task Parameters_OfAnElementByNameAndOfADocument()
        {
            using (var h = new RevitHost())
            {
                var parameters = h.Get<IParameterController>();
                Assert.Contains(await parameters.GetElementParameters("", h.M.Desk1.UniqueId), p => p.Definition.Name == "Asset Tag" && p.Value == "A-001");
                var assetTag = await parameters.Get("", h.M.Chair1.UniqueId, "Asset Tag");
                Assert.Equal("A-002", assetTag.Value);
                Assert.Equal("A-002", (await parameters.Get("", h.M.Chair1.UniqueId, assetTag.Definition)).Value);
                Assert.Null(await parameters.Get("", "no-such-owner", assetTag.Definition));
                var load = await parameters.Get("", "Load");
                Assert.True(load.IsShared);
                Assert.Equal(OfficeModel.LoadGuid, load.GUID);
                Assert.Equal(CW_StorageType.Double, await parameters.GetBuiltInParameterStorageType(CW_BuiltInParameter.LEVEL_ELEV));
            }
        }

        [Fact]
        public async Task Parameter_ByBuiltInEnumIsReadFromTheElement()
        {
            using (var h = new RevitHost())
            {
                Assert.Equal("101", (await h.Get<IParameterController>().Get("", h.M.Office.UniqueId, CW_BuiltInParameter.ROOM_NUMBER)).Value);
            }
        }

        [Fact]
        public async Task ParameterVariations_AreTheDistinctValuesInTheCategories()
        {
            using (var h = new RevitHost())
            {
                h.M.Desk2.InitParameter(h.M.AssetTag, "A-001");
                var parameters = h.Get<IParameterController>();
                Assert.Equal(new[] { "A-001", "A-002" }, (await parameters.GetParameterVariations("", h.M.AssetTag.Id.IntegerValue, new[] { "Furniture" })).Select(p => p.Value));
                Assert.Equal(new[] { "L-001" }, (await parameters.GetParameterVariations("", h.M.AssetTag.Id.IntegerValue, new[] { "Lighting Fixtures" })).Select(p => p.Value));
                // An ElementId value that names no element (the lamp has no level) is listed without a name.
                var levels = await parameters.GetParameterVariations("", CW_BuiltInParameter.FAMILY_LEVEL_PARAM, new[] { "Furniture", "Lighting Fixtures" });
                Assert.Equal(new[] { "Level 1", null }, levels.Select(p => p.HumanReadableValue));
            }
        }

        [Fact]
        public async Task SharedParameterVariations_ByGuidAreOnTheElementsThatCarryIt()
        {
            using (var h = new RevitHost())
            {
                var parameters = h.Get<IParameterController>();
                Assert.Equal(h.M.Lamp1.UniqueId, (await parameters.GetParameterVariations("", OfficeModel.LoadGuid)).Single().OwnerId);
                Assert.Empty(await parameters.GetParameterVariations("", Guid.NewGuid()));
            }
        }

        [Fact]
        public async Task SetAndCopyParameters_ChangeTheDocument()
        {
            using (var h = new RevitHost())
            {
                var parameters = h.Get<IParameterController>();
                var set = (await parameters.Set(new SetParameterRequest { ElementId = h.M.Desk2.Id.IntegerValue.ToString(), ParameterId = h.M.AssetTag.Id.IntegerValue.ToString(), Value = "A-010" })).Single();
                Assert.True(set.Success);
                Assert.Equal("A-010", h.M.Desk2.get_Parameter(h.M.AssetTag).AsString());
                await parameters.CopyParameters(new CopyParameterRequest { FromElementDocumentTitle = "", FromElementUniqueId = h.M.Desk1.UniqueId, FromParameterName = "Asset Tag", ToElementUniqueId = h.M.Chair1.UniqueId, ToParameterName = "ALL_MODEL_MARK" });
                Assert.Equal("A-001", h.M.Chair1.get_Parameter(BuiltInParameter.ALL_MODEL_MARK).AsString());
            }
        }

        [Fact]
        public async Task SymbolInstanceParameters_AreThoseOfAnInstance()
        {
            using (var h = new RevitHost())
            {
                Assert.Contains(await h.Get<IParameterController>().GetSymbolInstanceParameters("", h.M.Lamp.UniqueId), p => p.Definition.Name == "Load" && p.Value == "60");
            }
        }

        [Fact]
        public async Task Levels_LightAndOfAnElement()
        {
            using (var h = new RevitHost())
            {
                var levels = h.Get<ILevelController>();
                Assert.Equal(new[] { "Level 1", "Level 2" }, (await levels.GetLight("")).Select(l => l.Name));
                // The lamp has no level of its own: the level below its point is taken.
                Assert.Equal(h.M.Level1.Id.IntegerValue, await levels.GetElementLevelId("", h.M.Lamp1.UniqueId));
                Assert.Equal("Level 1", (await levels.GetElementLevelInCurrentDocumentLight("", h.M.Lamp1.UniqueId)).Name);
            }
        }

        [Fact]
        public async Task SymbolsGroupTypesAndAssemblyTypes_AreListed()
        {
            using (var h = new RevitHost())
            {
                Assert.Equal(new[] { "Desk", "Chair", "Ceiling Lamp" }, (await h.Get<IFamilySymbolController>().GetLight("")).Select(s => s.FamilyName));
                Assert.Equal("Desk set", (await h.Get<IGroupTypeController>().GetLight("")).Single().Name);
                Assert.Equal("Workstation", (await h.Get<IAssemblyTypeController>().GetLight("")).Single().Name);
            }
        }

        [Fact]
        public async Task SymbolHasInstances_FollowsTheInstancesTypeParameter()
        {
            using (var h = new RevitHost())
            {
                var symbols = h.Get<IFamilySymbolController>();
                var unused = h.M.Document.Add(new FamilySymbol(h.M.Desk.Category, "Desk", "1600x800"));
                Assert.True(await symbols.SymbolHasInstances("", h.M.Desk.Id.IntegerValue));
                Assert.False(await symbols.SymbolHasInstances("", unused.Id.IntegerValue));
            }
        }

        [Fact]
        public async Task RoomsAndSpaces_NumbersAndParameters()
        {
            using (var h = new RevitHost())
            {
                var spatial = h.Get<ISpatialElementController>();
                Assert.Equal(new[] { "101", "102", "S-101" }, (await spatial.GetMinimal("")).Select(s => s.Number));
                Assert.Contains(await spatial.GetRoomParameters(""), p => p.Definition.Name == "Number" && p.Value == "101");
                Assert.Equal("S-101", await spatial.GetElementSpaceNumber("", h.M.Desk1.UniqueId));
                Assert.Equal("102", await spatial.GetElementRoomNumber("", h.M.Desk2.UniqueId));
                var ids = new[] { h.M.Desk1.UniqueId, h.M.Desk2.UniqueId, h.M.Lamp1.UniqueId };
                Assert.Equal(new[] { h.M.Desk1.UniqueId, h.M.Lamp1.UniqueId }, await spatial.FilterElementByRoomNumber("", ids, "101"));
                Assert.Equal(new[] { h.M.Desk1.UniqueId, h.M.Lamp1.UniqueId }, await spatial.FilterElementBySpaceNumber("", ids, "S-101"));
            }
        }

        [Fact]
        public async Task FilterMinimal_KeepsElementsPassingTheRulesInTheCategories()
        {
            using (var h = new RevitHost())
            {
                var result = await h.Get<IFilterController>().GetMinimal(new[] { "" },
                    new[] { new Filter { ParameterName = "Asset Tag", Operator = OperatorType.And, CompareMethod = CompareType.EndsWith, StorageType = CW_StorageType.String, Value = "01" } },
                    new[] { "Furniture", "Lighting Fixtures" });
                Assert.Equal(new[] { h.M.Desk1.Id.IntegerValue, h.M.Lamp1.Id.IntegerValue }, result.Select(e => e.Id));
            }
        }

        [Fact]
        public async Task Views_PlansAndTheActiveView()
        {
            using (var h = new RevitHost())
            {
                var views = h.Get<IViewController>();
                Assert.Equal(new[] { "Level 1", "Level 2" }, (await views.GetAllViewPlansLight("")).Select(v => v.ViewName));
                Assert.Equal("Level 1", (await views.GetActiveViewLight()).ViewName);
                await views.SetActiveView(h.M.Plan2.UniqueId);
                Assert.Equal("Level 2", (await views.GetActiveViewLight()).ViewName);
                Assert.Equal("Level 2", h.UI.ActiveView.Name);
            }
        }

        [Fact]
        public async Task Elements_TypeCheckoutStatusAndDelete()
        {
            using (var h = new RevitHost())
            {
                var elements = h.Get<IElementController>();
                Assert.Equal(h.M.Desk.Id.IntegerValue, (await elements.GetElementType("", h.M.Desk1.UniqueId)).Id);
                var status = (await elements.GetWorksharingStatus("", new[] { h.M.Desk1.UniqueId, h.M.Chair1.UniqueId })).ToList();
                Assert.Equal(new[] { "NotOwned", "OwnedByOtherUser" }, status.Select(s => s.CheckoutStatus));
                Assert.Equal("alice", status[1].Owner);
                await elements.Delete(h.M.Meeting.Id.IntegerValue);
                Assert.Null(h.M.Document.GetElement(h.M.Meeting.UniqueId));
            }
        }

        [Fact]
        public async Task ElementLight_OfAnMepSystemWithoutBaseEquipment()
        {
            using (var h = new RevitHost())
            {
                var system = h.M.Document.Add(new Autodesk.Revit.DB.Mechanical.MechanicalSystem("Unassigned", null, new FamilyInstance[0]));
                var light = (RevitInteractionContracts.LightModels.CW_MEPSystemLight)await h.Get<IElementController>().GetLight("", system.UniqueId);
                Assert.Null(light.BaseEquipmentUniqueId);
            }
        }

        [Fact]
        public void DownstreamElements_OfACircuitMemberAreNone()
        {
            using (var h = new RevitHost())
            {
                var d = h.M.Document;
                var member = d.Add(new FamilyInstance(h.M.Lamp, new XYZ(1, 0, 0), h.M.Level1));
                var circuit = d.Add(new Autodesk.Revit.DB.Electrical.ElectricalSystem("1", d.Add(new FamilyInstance(h.M.Lamp, XYZ.Zero, h.M.Level1)), new[] { member }, 100));
                Assert.Empty(new RevitInteractionLibrary.RevitInteractors.MEPSystemRevitInteractor().GetDownstreamElements("", member.UniqueId, circuit.UniqueId));
            }
        }

        [Fact]
        public async Task Management_SynchronizesAWorksharedDocument()
        {
            using (var h = new RevitHost())
            {
                var management = h.Get<IManagementController>();
                await management.Sync(true, false, true, "end of day");
                var sync = h.M.Document.Synchronizations.Single();
                Assert.Equal("end of day", sync.Comment);
                Assert.True(sync.SaveLocalBefore && sync.Compact && !sync.SaveLocalAfter);
                h.M.Document.IsWorkshared = false;
                await Assert.ThrowsAnyAsync<InvalidOperationException>(() => management.Sync(false, false, false, ""));
            }
        }

        [Fact]
        public void WorkQueue_HoldsRequestsFromAnotherThreadUntilRevitRunsItOrItIsCleared()
        {
            using (var h = new RevitHost())
            using (new RevitInteractionLibrary.WorkQueue())
            {
                var parameters = h.Get<IParameterController>();
                var cleared = Program.FromAnotherThread(() => parameters.CopyParameters(new CopyParameterRequest { FromElementDocumentTitle = "", FromElementUniqueId = h.M.Desk1.UniqueId, FromParameterName = "Asset Tag", ToElementUniqueId = h.M.Desk2.UniqueId, ToParameterName = "Asset Tag" }));
                h.Get<IManagementController>().ClearWorkQueue().Wait();
                Assert.True(Task.WhenAny(cleared).Wait(5000) && cleared.IsCanceled);
                var set = Program.FromAnotherThread(() => parameters.Set(new SetParameterRequest { ElementId = h.M.Desk2.UniqueId, ParameterId = "Asset Tag", Value = "A-020" }));
                Assert.False(set.IsCompleted);
                Assert.Equal("A-003", h.M.Desk2.get_Parameter(h.M.AssetTag).AsString());
                ExternalEvent.RunRaised(new UIApplication(h.UI));
                Assert.True(set.Wait(5000));
                Assert.Equal("A-020", h.M.Desk2.get_Parameter(h.M.AssetTag).AsString());
            }
        }

        [Fact]
        public async Task ExtensibleStorage_SchemaExistsAndDeletePerElementOrWhole()
        {
            using (var h = new RevitHost())
            {
                var guid = Guid.NewGuid();
                var storage = h.Get<IExtensibleStorageController>();
                Assert.False(await storage.SchemaExists(guid));
                var builder = new SchemaBuilder(guid).SetSchemaName("Probe");
                builder.AddSimpleField("Count", typeof(int));
                var schema = builder.Finish();
                Assert.True(await storage.SchemaExists(guid));

                var entity = new Entity(schema);
                entity.Set("Count", 7);
                using (var t = new Transaction(h.M.Document, "store"))
                {
                    t.Start();
                    h.M.Desk1.SetEntity(entity);
                    h.M.Desk2.SetEntity(entity);
                    t.Commit();
                }
                await storage.Delete(guid, h.M.Desk1.UniqueId);
                Assert.False(h.M.Desk1.GetEntity(schema).IsValid());
                Assert.Equal(7, h.M.Desk2.GetEntity(schema).Get<int>("Count"));
                await storage.Delete(guid);
                Assert.False(await storage.SchemaExists(guid));
                await storage.Delete(guid);
                // No element with the id, or no schema made yet for the type: nothing to read.
                Assert.Null(await storage.Get<Filter>("", "no-such-element"));
                Assert.Null(await storage.Get<Filter>("", h.M.Desk1.UniqueId));
            }
        }
    }
}
