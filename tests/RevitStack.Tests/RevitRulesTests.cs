using System;
using System.Collections.Generic;
using System.Linq;
using System.Threading.Tasks;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;
using RevitExample;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.Requests;
using RevitInteractionLibrary.ExtensibleStorage;
using Xunit;

namespace RevitStack.Tests
{
    [CW_Entity("7c9e6679-7425-40de-944b-e07fc1f90ae7", "TEST", "Round trip of plain fields")]
    public class StoredNote
    {
        [CW_FieldInformation("A count")] public int Count { get; set; }
        [CW_FieldInformation("A text")] public string Text { get; set; }
        [CW_FieldInformation("An enum kept as int")] public CW_StorageType Kind { get; set; }
        [CW_FieldInformation("An enum kept as text")] public CW_CategoryType Category { get; set; }
        [CW_FieldInformation("A list")] public List<int> Values { get; set; }
        [CW_FieldInformation("A list by interface")] public IList<string> Tags { get; set; }
        [CW_FieldInformation("An enum list by interface")] public IList<CW_StorageType> Kinds { get; set; }
    }

    /// <summary>The rules the jobs rest on: document and element lookup, filter rules, level matching,
    /// value parsing and extensible storage.</summary>
    public class RevitRulesTests
    {
        [Fact]
        public async Task DocumentTitle_MatchesALinkByPartIgnoringCase_ElseTheActiveDocument()
        {
            using (var h = new RevitHost())
            {
                var levels = h.Get<ILevelController>();
                Assert.Equal(new[] { "Structural Level 2", "Foundation" }, (await levels.GetLight("sTRUCT")).Select(l => l.Name));
                Assert.Equal(new[] { "Level 1", "Level 2" }, (await levels.GetLight("Archive")).Select(l => l.Name));
                h.M.LinkType.IsLoaded = false;
                Assert.Equal(new[] { "Level 1", "Level 2" }, (await levels.GetLight("Structure")).Select(l => l.Name));
            }
        }

        [Fact]
        public async Task Ids_DigitsAreElementIds_OtherTextIsAUniqueId()
        {
            using (var h = new RevitHost())
            {
                var parameters = h.Get<IParameterController>();
                var byId = await parameters.GetElementParameters("", h.M.Desk1.Id.IntegerValue);
                var byUniqueId = await parameters.GetElementParameters("", h.M.Desk1.UniqueId);
                Assert.Equal(byUniqueId.Select(p => p.Value), byId.Select(p => p.Value));
                Assert.Null(await parameters.GetElementParameters("", "no-such-element"));
                Assert.Equal("Level 2", (await h.Get<ILevelController>().GetLight("", h.M.Level2.Id.IntegerValue)).Name);
            }
        }

        private static Filter Rule(string name, OperatorType op, CompareType compare, CW_StorageType storage, string value) =>
            new Filter { ParameterName = name, Operator = op, CompareMethod = compare, StorageType = storage, Value = value };

        private static async Task<IEnumerable<int>> Ids(RevitHost h, IEnumerable<string> categories, params Filter[] filters) =>
            (await h.Get<IFilterController>().GetMinimal(new[] { "" }, filters, categories)).Select(e => e.Id);

        [Fact]
        public async Task FilterRules_AndNandAndOrGroupsCombine()
        {
            using (var h = new RevitHost())
            {
                var m = h.M;
                var furniture = new[] { "Furniture" };
                // Nand inverts its rule (the assembly's empty tag passes too); the Or rules form one
                // group that is ANDed with the rest.
                Assert.Equal(new[] { m.Desk1.Id.IntegerValue, m.Desk2.Id.IntegerValue, m.WorkstationAssembly.Id.IntegerValue },
                    await Ids(h, furniture, Rule("Asset Tag", OperatorType.Nand, CompareType.Equals, CW_StorageType.String, "a-002")));
                // DoesNotEqual under And drops the same element as an inverted equality.
                Assert.Equal(new[] { m.Desk1.Id.IntegerValue, m.Desk2.Id.IntegerValue, m.WorkstationAssembly.Id.IntegerValue },
                    await Ids(h, furniture, Rule("Asset Tag", OperatorType.And, CompareType.DoesNotEqual, CW_StorageType.String, "a-002")));
                Assert.Equal(new[] { m.Chair1.Id.IntegerValue, m.Desk2.Id.IntegerValue },
                    await Ids(h, furniture,
                        Rule("Asset Tag", OperatorType.Or, CompareType.Equals, CW_StorageType.String, "A-002"),
                        Rule("Asset Tag", OperatorType.Or, CompareType.Equals, CW_StorageType.String, "A-003")));
                // Numeric comparisons on a double parameter, over all categories.
                Assert.Equal(new[] { m.Lamp1.Id.IntegerValue },
                    await Ids(h, new string[0], Rule("Load", OperatorType.And, CompareType.Greater, CW_StorageType.Double, "59.5")));
                Assert.Empty(await Ids(h, new string[0], Rule("Load", OperatorType.And, CompareType.Less, CW_StorageType.Double, "60")));
                // Equals on a double holds for a value that differs from the text only by rounding.
                m.Lamp1.InitParameter(m.Load, 3 * 1.1);
                Assert.Equal(new[] { m.Lamp1.Id.IntegerValue },
                    await Ids(h, new string[0], Rule("Load", OperatorType.And, CompareType.Equals, CW_StorageType.Double, "3.3")));
            }
        }

        [Fact]
        public async Task FilterRules_UnknownParameterOrEmptyValueIsDropped()
        {
            using (var h = new RevitHost())
            {
                // Only the category rule is left, and it keeps every Furniture element, types included.
                var all = new FilteredElementCollector(h.M.Document).Where(e => e.Category?.Name == "Furniture").Select(e => e.Id.IntegerValue).ToArray();
                Assert.Contains(h.M.Desk.Id.IntegerValue, all);
                Assert.Equal(all, await Ids(h, new[] { "Furniture" }, Rule("Colour", OperatorType.And, CompareType.Equals, CW_StorageType.String, "red")));
                Assert.Equal(all, await Ids(h, new[] { "Furniture" }, Rule("Asset Tag", OperatorType.And, CompareType.Equals, CW_StorageType.String, "")));
            }
        }

        [Fact]
        public async Task MatchingLevel_ByNameThenElevationThenNextLowerThenLowest()
        {
            using (var h = new RevitHost())
            {
                var link = h.M.Link;
                var named = link.Add(new Level("Level 2", 99));
                var exact = link.Add(new Level("Roof", 0));
                var below = h.M.LinkLevel;
                var lowest = link.GetElement(new FilteredElementCollector(link).OfClass(typeof(Level)).First(l => l.Name == "Foundation").Id);
                var levels = h.Get<ILevelController>();
                Assert.Equal("Level 2", (await levels.GetMatching("Structure", named.Id.IntegerValue)).Name);
                Assert.Equal("Level 1", (await levels.GetMatching("Structure", exact.Id.IntegerValue)).Name);
                Assert.Equal("Level 2", (await levels.GetMatching("Structure", below.UniqueId)).Name);
                Assert.Equal("Level 1", (await levels.GetMatching("Structure", lowest.UniqueId)).Name);
            }
        }

        [Fact]
        public async Task SetParameters_TextThatDoesNotParseLeavesTheValue()
        {
            using (var h = new RevitHost())
            {
                h.M.Desk1.InitParameter(h.M.AssetTag, "A-001");
                var parameters = h.Get<IParameterController>();
                var cost = (await parameters.Set(new SetParameterRequest { ElementId = h.M.Desk.UniqueId, ParameterId = "Cost", Value = "cheap" })).Single();
                Assert.False(cost.Success);
                Assert.Equal(250.0, h.M.Desk.get_Parameter(h.M.Cost).AsDouble());
                var readOnly = (await parameters.Set(new SetParameterRequest { ElementId = h.M.Desk1.UniqueId, ParameterId = "Type Id", Value = "0" })).Single();
                Assert.False(readOnly.Success);
            }
        }

        [Fact]
        public void ExtensibleStorage_PlainFieldsRoundTripThroughAnElement()
        {
            var guid = new Guid("7c9e6679-7425-40de-944b-e07fc1f90ae7");
            var schema = Schema.Lookup(guid);
            if (schema == null)
            {
                var builder = new SchemaBuilder(guid).SetSchemaName("StoredNote");
                builder.AddSimpleField("Count", typeof(int));
                builder.AddSimpleField("Text", typeof(string));
                builder.AddSimpleField("Kind", typeof(int));
                builder.AddSimpleField("Category", typeof(string));
                builder.AddArrayField("Values", typeof(int));
                builder.AddArrayField("Tags", typeof(string));
                builder.AddArrayField("Kinds", typeof(int));
                schema = builder.Finish();
            }
            var handler = new ExtensibleStorageHandler(
                new IValueSaver[] { new IntSaver(), new StringSaver(), new EnumSaver() },
                new IValueReader[] { new IntReader(), new StringReader(), new EnumReader() });
            var document = new Document("Storage");
            var level = document.Add(new Level("Level 1", 0));
            var note = new StoredNote { Count = 3, Text = "checked", Kind = CW_StorageType.Double, Category = CW_CategoryType.Annotation, Values = new List<int> { 4, 5 },
                Tags = new List<string> { "a", "b" }, Kinds = new List<CW_StorageType> { CW_StorageType.String } };

            var entity = new Entity(schema);
            handler.Save(note, entity);
            using (var t = new Transaction(document, "store"))
            {
                t.Start();
                level.SetEntity(entity);
                t.Commit();
            }
            var read = (StoredNote)handler.Read(level.GetEntity(schema), new StoredNote());

            Assert.Equal(3, read.Count);
            Assert.Equal("checked", read.Text);
            Assert.Equal(CW_StorageType.Double, read.Kind);
            Assert.Equal(CW_CategoryType.Annotation, read.Category);
            Assert.Equal(new[] { 4, 5 }, read.Values);
            Assert.Equal(new[] { "a", "b" }, read.Tags);
            Assert.Equal(new[] { CW_StorageType.String }, read.Kinds);
        }
    }
}
