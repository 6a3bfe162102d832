// Stand-in for the Revit API (Autodesk.Revit.*), the CAD host that 001_RevitInteractionLibrary is
// written against. Revit is not rebuilt and no package serves its API, so this assembly gives a plain
// in-memory document with only the types and members 001 calls: elements with ids and unique ids,
// categories, parameters and their bindings, levels, family symbols and instances, groups, assemblies,
// rooms and spaces, views, links, MEP systems, extensible storage, transactions and a
// FilteredElementCollector that really applies the class, category, parameter-rule and solid filters.
// A caller (the example program or a test) builds the document with the stand-in's constructors and
// Document.Add; every answer is computed from that document. The constructors and builder members
// (Document.Add, AddCategory, Element.AddParameter ...) exist only here; Revit's own names and shapes
// are kept for everything 001 uses.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using Autodesk.Revit.DB.ExtensibleStorage;

namespace Autodesk.Revit.DB
{
    public enum StorageType { None = 0, Integer = 1, Double = 2, String = 3, ElementId = 4 }

    public enum CategoryType { Invalid = 0, Model = 1, Annotation = 2, Internal = 4, AnalyticalModel = 5 }

    public enum ParameterType { Invalid, Text, Integer, Number, Length, Area, Volume, Angle, YesNo, FamilyType }

    public enum TransactionStatus { Uninitialized, Started, RolledBack, Committed, Pending, Error, Proceed }

    public enum ViewDetailLevel { Undefined, Coarse, Medium, Fine }

    public enum UnitType { UT_Undefined = -2, UT_Custom = -1, UT_Length = 0, UT_Area, UT_Volume, UT_Angle, UT_Number, UT_Mass, UT_Force, UT_Electrical_Current, UT_Electrical_Potential }

    public enum DisplayUnitType { DUT_UNDEFINED = -2, DUT_CUSTOM = -1, DUT_METERS = 0, DUT_CENTIMETERS, DUT_MILLIMETERS, DUT_DECIMAL_FEET, DUT_DECIMAL_INCHES, DUT_SQUARE_METERS, DUT_CUBIC_METERS, DUT_DECIMAL_DEGREES, DUT_GENERAL, DUT_AMPERES, DUT_VOLTS }

    /// <summary>Built-in parameters of the stand-in. Ids are negative, and new ElementId(bip).IntegerValue == (int)bip.</summary>
    public enum BuiltInParameter
    {
        INVALID = -1,
        ELEM_TYPE_PARAM = -1002052,
        ELEM_CATEGORY_PARAM = -1002051,
        ELEM_FAMILY_PARAM = -1002053,
        SYMBOL_ID_PARAM = -1002000,
        SYMBOL_NAME_PARAM = -1002001,
        SYMBOL_FAMILY_NAME_PARAM = -1002002,
        ALL_MODEL_MARK = -1001203,
        ALL_MODEL_INSTANCE_COMMENTS = -1010106,
        ROOM_NUMBER = -1006901,
        ROOM_NAME = -1006900,
        SPACE_ASSOC_ROOM_NUMBER = -1006952,
        LEVEL_ELEV = -1007000,
        FAMILY_LEVEL_PARAM = -1001352,
        GROUP_LEVEL = -1002100,
        DWG_IMPORT_SCALE = -1010200,
        DWG_IMPORT_TYPE = -1010201,
        FBX_FILE_IMPORT_SCALE = -1010202,
        IMPORT_TYPE = -1010203,
    }

    internal static class BuiltInParameterInfo
    {
        private static readonly Dictionary<BuiltInParameter, Tuple<StorageType, string, ParameterType>> Info =
            new Dictionary<BuiltInParameter, Tuple<StorageType, string, ParameterType>>
            {
                { BuiltInParameter.ELEM_TYPE_PARAM, Tuple.Create(StorageType.ElementId, "Type", ParameterType.FamilyType) },
                { BuiltInParameter.ELEM_CATEGORY_PARAM, Tuple.Create(StorageType.ElementId, "Category", ParameterType.Invalid) },
                { BuiltInParameter.ELEM_FAMILY_PARAM, Tuple.Create(StorageType.ElementId, "Family", ParameterType.Invalid) },
                { BuiltInParameter.SYMBOL_ID_PARAM, Tuple.Create(StorageType.ElementId, "Type Id", ParameterType.Invalid) },
                { BuiltInParameter.SYMBOL_NAME_PARAM, Tuple.Create(StorageType.String, "Type Name", ParameterType.Text) },
                { BuiltInParameter.SYMBOL_FAMILY_NAME_PARAM, Tuple.Create(StorageType.String, "Family Name", ParameterType.Text) },
                { BuiltInParameter.ALL_MODEL_MARK, Tuple.Create(StorageType.String, "Mark", ParameterType.Text) },
                { BuiltInParameter.ALL_MODEL_INSTANCE_COMMENTS, Tuple.Create(StorageType.String, "Comments", ParameterType.Text) },
                { BuiltInParameter.ROOM_NUMBER, Tuple.Create(StorageType.String, "Number", ParameterType.Text) },
                { BuiltInParameter.ROOM_NAME, Tuple.Create(StorageType.String, "Name", ParameterType.Text) },
                { BuiltInParameter.SPACE_ASSOC_ROOM_NUMBER, Tuple.Create(StorageType.String, "Room Number", ParameterType.Text) },
                { BuiltInParameter.LEVEL_ELEV, Tuple.Create(StorageType.Double, "Elevation", ParameterType.Length) },
                { BuiltInParameter.FAMILY_LEVEL_PARAM, Tuple.Create(StorageType.ElementId, "Level", ParameterType.Invalid) },
                { BuiltInParameter.GROUP_LEVEL, Tuple.Create(StorageType.ElementId, "Reference Level", ParameterType.Invalid) },
                { BuiltInParameter.DWG_IMPORT_SCALE, Tuple.Create(StorageType.Double, "Import Scale", ParameterType.Number) },
                { BuiltInParameter.DWG_IMPORT_TYPE, Tuple.Create(StorageType.Integer, "Import Type", ParameterType.Integer) },
                { BuiltInParameter.FBX_FILE_IMPORT_SCALE, Tuple.Create(StorageType.Double, "FBX Scale", ParameterType.Number) },
                { BuiltInParameter.IMPORT_TYPE, Tuple.Create(StorageType.Integer, "Import", ParameterType.Integer) },
            };

        public static StorageType Storage(BuiltInParameter bip) => Info.TryGetValue(bip, out var i) ? i.Item1 : StorageType.None;

        public static ParameterType Type(BuiltInParameter bip) => Info.TryGetValue(bip, out var i) ? i.Item3 : ParameterType.Invalid;

        public static string Label(BuiltInParameter bip)
        {
            if (Info.TryGetValue(bip, out var i)) return i.Item2;
            throw new Exceptions.ArgumentException("The built-in parameter " + bip + " has no label.");
        }
    }

    public static class LabelUtils
    {
        public static string GetLabelFor(BuiltInParameter builtInParameter) => BuiltInParameterInfo.Label(builtInParameter);
    }

    public class ElementId : IEquatable<ElementId>
    {
        public ElementId(int id) { IntegerValue = id; }
        public ElementId(BuiltInParameter parameterId) { IntegerValue = (int)parameterId; }
        public int IntegerValue { get; }
        public static ElementId InvalidElementId => new ElementId(-1);
        public bool Equals(ElementId other) => !(other is null) && other.IntegerValue == IntegerValue;
        public override bool Equals(object obj) => Equals(obj as ElementId);
        public override int GetHashCode() => IntegerValue;
        public override string ToString() => IntegerValue.ToString();
        public static bool operator ==(ElementId a, ElementId b) => a is null ? b is null : a.Equals(b);
        public static bool operator !=(ElementId a, ElementId b) => !(a == b);
    }

    // ---------------------------------------------------------------- categories and settings

    public class Category
    {
        private static readonly Dictionary<string, Category> All = new Dictionary<string, Category>();
        private static int s_nextId = -2000100;

        private Category(string name, CategoryType type, int id) { Name = name; CategoryType = type; Id = new ElementId(id); }

        public ElementId Id { get; }
        public string Name { get; }
        public CategoryType CategoryType { get; }

        /// <summary>Categories are shared by all documents, like Revit's built-in categories: one id per name.</summary>
        internal static Category GetOrCreate(string name, CategoryType type)
        {
            lock (All)
            {
                if (!All.TryGetValue(name, out var category))
                {
                    category = new Category(name, type, s_nextId--);
                    All.Add(name, category);
                }
                return category;
            }
        }

        internal static IEnumerable<Category> Registered { get { lock (All) return All.Values.ToList(); } }
    }

    public class CategoryNameMap : IEnumerable
    {
        internal readonly List<Category> Items = new List<Category>();
        [System.Runtime.CompilerServices.IndexerName("NamedItem")]
        public Category this[string name] => Items.FirstOrDefault(c => c.Name == name);
        public Category get_Item(string name) => this[name];
        public int Size => Items.Count;
        public IEnumerator GetEnumerator() => Items.GetEnumerator();
    }

    public class Categories : CategoryNameMap { }

    public class Settings
    {
        public Categories Categories { get; } = new Categories();
    }

    public class CategorySet : IEnumerable
    {
        private readonly List<Category> m_items = new List<Category>();
        public bool Insert(Category category) { if (m_items.Contains(category)) return false; m_items.Add(category); return true; }
        public bool Contains(Category category) => m_items.Contains(category);
        public int Size => m_items.Count;
        public CategorySetIterator ForwardIterator() => new CategorySetIterator(m_items);
        public IEnumerator GetEnumerator() => m_items.GetEnumerator();
    }

    /// <summary>Shared shape of the Revit set iterators: MoveNext, then Current.</summary>
    public class StandInIterator<T>
    {
        private readonly List<T> m_items;
        private int m_index = -1;
        internal StandInIterator(IEnumerable<T> items) { m_items = items.ToList(); }
        public bool MoveNext() => ++m_index < m_items.Count;
        public void Reset() => m_index = -1;
        public object Current => m_index >= 0 && m_index < m_items.Count ? (object)m_items[m_index] : null;
    }

    public class CategorySetIterator : StandInIterator<Category> { internal CategorySetIterator(IEnumerable<Category> c) : base(c) { } }

    // ---------------------------------------------------------------- definitions and bindings

    public abstract class Definition
    {
        protected Definition(string name, ParameterType parameterType) { Name = name; ParameterType = parameterType; }
        public string Name { get; }
        public ParameterType ParameterType { get; }

        internal StorageType Storage
        {
            get
            {
                if (this is InternalDefinition i && i.BuiltInParameter != BuiltInParameter.INVALID)
                    return BuiltInParameterInfo.Storage(i.BuiltInParameter);
                switch (ParameterType)
                {
                    case ParameterType.Text: return StorageType.String;
                    case ParameterType.Integer:
                    case ParameterType.YesNo: return StorageType.Integer;
                    case ParameterType.FamilyType: return StorageType.ElementId;
                    case ParameterType.Invalid: return StorageType.None;
                    default: return StorageType.Double;
                }
            }
        }

        /// <summary>The id parameters of this definition carry in a document (set when it is bound).</summary>
        internal abstract ElementId ParameterId { get; }
    }

    /// <summary>A project parameter, or the definition of a built-in parameter.</summary>
    public class InternalDefinition : Definition
    {
        internal ElementId m_id = ElementId.InvalidElementId;

        /// <summary>Stand-in constructor: a (non-shared) project parameter, bound with Document.ParameterBindings.Insert.</summary>
        public InternalDefinition(string name, ParameterType parameterType, UnitType unitType = UnitType.UT_Undefined)
            : base(name, parameterType) { UnitType = unitType; BuiltInParameter = BuiltInParameter.INVALID; }

        internal InternalDefinition(BuiltInParameter bip)
            : base(BuiltInParameterInfo.Label(bip), BuiltInParameterInfo.Type(bip))
        {
            BuiltInParameter = bip;
            m_id = new ElementId(bip);
            UnitType = BuiltInParameterInfo.Type(bip) == ParameterType.Length ? UnitType.UT_Length : UnitType.UT_Undefined;
        }

        public ElementId Id => m_id;
        public BuiltInParameter BuiltInParameter { get; }
        public UnitType UnitType { get; }
        internal override ElementId ParameterId => m_id;
    }

    /// <summary>A shared parameter definition (from a shared parameter file).</summary>
    public class ExternalDefinition : Definition
    {
        internal ElementId m_id = ElementId.InvalidElementId;

        public ExternalDefinition(string name, Guid guid, ParameterType parameterType, string description = "")
            : base(name, parameterType) { GUID = guid; Description = description; }

        public Guid GUID { get; }
        public string Description { get; }
        internal override ElementId ParameterId => m_id;
    }

    public abstract class Binding { }

    public abstract class ElementBinding : Binding
    {
        protected ElementBinding(CategorySet categories) { Categories = categories ?? new CategorySet(); }
        public CategorySet Categories { get; set; }
    }

    public class InstanceBinding : ElementBinding { public InstanceBinding(CategorySet categories) : base(categories) { } }

    public class TypeBinding : ElementBinding { public TypeBinding(CategorySet categories) : base(categories) { } }

    public class DefinitionBindingMapIterator
    {
        private readonly List<KeyValuePair<Definition, Binding>> m_items;
        private int m_index = -1;
        internal DefinitionBindingMapIterator(IEnumerable<KeyValuePair<Definition, Binding>> items) { m_items = items.ToList(); }
        public bool MoveNext() => ++m_index < m_items.Count;
        public Definition Key => m_items[m_index].Key;
        public object Current => m_items[m_index].Value;
    }

    public class BindingMap
    {
        private readonly Document m_document;
        private readonly List<KeyValuePair<Definition, Binding>> m_items = new List<KeyValuePair<Definition, Binding>>();

        internal BindingMap(Document document) { m_document = document; }

        public Binding this[Definition definition] => m_items.FirstOrDefault(x => x.Key == definition).Value;
        public int Size => m_items.Count;
        public DefinitionBindingMapIterator ForwardIterator() => new DefinitionBindingMapIterator(m_items);
        internal IEnumerable<KeyValuePair<Definition, Binding>> Items => m_items;

        /// <summary>Binds a project or shared parameter to categories; elements of those categories get the parameter (no value).</summary>
        public bool Insert(Definition definition, Binding binding)
        {
            if (m_items.Any(x => x.Key == definition)) return false;
            var id = definition is ExternalDefinition shared ? m_document.Add(new SharedParameterElement(shared)).Id : m_document.NextId();
            if (definition is InternalDefinition internalDefinition) internalDefinition.m_id = id;
            if (definition is ExternalDefinition externalDefinition) externalDefinition.m_id = id;
            m_items.Add(new KeyValuePair<Definition, Binding>(definition, binding));
            foreach (var element in m_document.AllElements) m_document.AttachBoundParameters(element);
            return true;
        }
    }

    // ---------------------------------------------------------------- parameters

    public class Parameter
    {
        private object m_value;
        private readonly Func<object> m_getter;
        private readonly Action<object> m_setter;

        internal Parameter(Element element, Definition definition, object value, bool readOnly = false)
        {
            Element = element; Definition = definition; m_value = value; IsReadOnly = readOnly;
        }

        /// <summary>A parameter whose value the element computes (type id, level, room number ...).</summary>
        internal Parameter(Element element, Definition definition, Func<object> getter, Action<object> setter = null)
        {
            Element = element; Definition = definition; m_getter = getter; m_setter = setter; IsReadOnly = setter == null;
        }

        public Definition Definition { get; }
        public Element Element { get; }
        public StorageType StorageType => Definition.Storage;
        public ElementId Id => Definition.ParameterId;
        public bool IsShared => Definition is ExternalDefinition;
        public Guid GUID => Definition is ExternalDefinition e ? e.GUID : Guid.Empty;
        public bool IsReadOnly { get; }
        private object Value => m_getter != null ? m_getter() : m_value;
        public bool HasValue => Value != null;

        public int AsInteger() => Value is int i ? i : 0;
        public double AsDouble() => Value is double d ? d : 0.0;
        public string AsString() => StorageType == StorageType.String ? Value as string : null;
        public ElementId AsElementId() => Value as ElementId ?? ElementId.InvalidElementId;

        public string AsValueString()
        {
            switch (StorageType)
            {
                case StorageType.Integer: return HasValue ? AsInteger().ToString() : null;
                case StorageType.Double: return HasValue ? AsDouble().ToString() : null;
                case StorageType.String: return AsString();
                case StorageType.ElementId:
                    var id = AsElementId();
                    if (id.IntegerValue == -1) return null;
                    var category = Category.Registered.FirstOrDefault(c => c.Id == id);
                    if (category != null) return category.Name;
                    return Element?.Document?.GetElement(id)?.Name;
            }
            return null;
        }

        public bool Set(int value) => SetValue(StorageType.Integer, value);
        public bool Set(double value) => SetValue(StorageType.Double, value);
        public bool Set(string value) => SetValue(StorageType.String, value);
        public bool Set(ElementId value) => SetValue(StorageType.ElementId, value);

        private bool SetValue(StorageType storageType, object value)
        {
            if (storageType != StorageType || IsReadOnly) return false;
            Element?.Document?.CheckModifiable();
            if (m_setter != null) m_setter(value); else m_value = value;
            return true;
        }

        /// <summary>Stand-in: sets the value while building the document (no transaction, read-only allowed).</summary>
        internal void Init(object value) { m_value = value; }
    }

    public class ParameterSet : IEnumerable
    {
        private readonly List<Parameter> m_items;
        internal ParameterSet(IEnumerable<Parameter> items) { m_items = items.ToList(); }
        public int Size => m_items.Count;
        public bool IsEmpty => m_items.Count == 0;
        public ParameterSetIterator ForwardIterator() => new ParameterSetIterator(m_items);
        public IEnumerator GetEnumerator() => m_items.GetEnumerator();
    }

    public class ParameterSetIterator : StandInIterator<Parameter> { internal ParameterSetIterator(IEnumerable<Parameter> p) : base(p) { } }

    // ---------------------------------------------------------------- transactions

    public class Transaction : IDisposable
    {
        private readonly Document m_document;
        private TransactionStatus m_status = TransactionStatus.Uninitialized;

        public Transaction(Document document, string name) { m_document = document; Name = name; }

        public string Name { get; }

        public TransactionStatus Start()
        {
            if (m_document.OpenTransaction != null)
                throw new Exceptions.InvalidOperationException("A transaction is already open in document " + m_document.Title + ".");
            m_document.OpenTransaction = this;
            m_status = TransactionStatus.Started;
            return m_status;
        }

        public TransactionStatus Commit()
        {
            if (m_status != TransactionStatus.Started)
                throw new Exceptions.InvalidOperationException("The transaction \"" + Name + "\" has not been started.");
            m_document.OpenTransaction = null;
            m_document.CommittedTransactions.Add(Name);
            return m_status = TransactionStatus.Committed;
        }

        /// <summary>Closes the transaction; the stand-in keeps no undo record, so changes made in it stay.</summary>
        public TransactionStatus RollBack()
        {
            if (m_status != TransactionStatus.Started)
                throw new Exceptions.InvalidOperationException("The transaction \"" + Name + "\" has not been started.");
            m_document.OpenTransaction = null;
            return m_status = TransactionStatus.RolledBack;
        }

        public TransactionStatus GetStatus() => m_status;

        public void Dispose()
        {
            if (m_status == TransactionStatus.Started) RollBack();
        }
    }

    // ---------------------------------------------------------------- documents

    public class ModelPath
    {
        internal ModelPath(string path) { Path = path; }
        internal string Path { get; }
    }

    public static class ModelPathUtils
    {
        public static string ConvertModelPathToUserVisiblePath(ModelPath path) => path?.Path ?? string.Empty;
    }

    public class TransactWithCentralOptions { }

    public class SynchronizeWithCentralOptions
    {
        public string Comment { get; set; }
        public bool Compact { get; set; }
        public bool SaveLocalBefore { get; set; }
        public bool SaveLocalAfter { get; set; }
    }

    public class WorksetId
    {
        public WorksetId(int id) { IntegerValue = id; }
        public int IntegerValue { get; }
    }

    public class Workset
    {
        internal Workset(WorksetId id, string name, bool isOpen) { Id = id; Name = name; IsOpen = isOpen; }
        public WorksetId Id { get; }
        public string Name { get; }
        public bool IsOpen { get; set; }
    }

    public class WorksetTable
    {
        internal readonly List<Workset> Worksets = new List<Workset>();
        public Workset GetWorkset(WorksetId id) => Worksets.FirstOrDefault(w => w.Id.IntegerValue == id?.IntegerValue);
    }

    public enum CheckoutStatus { OwnedByCurrentUser, OwnedByOtherUser, NotOwned }

    public static class WorksharingUtils
    {
        /// <summary>Who has the element borrowed (Element.CheckedOutBy), compared with Document.Username.</summary>
        public static CheckoutStatus GetCheckoutStatus(Document document, ElementId elementId, out string owner)
        {
            owner = document.IsWorkshared ? document.GetElement(elementId)?.CheckedOutBy ?? string.Empty : string.Empty;
            if (owner.Length == 0) return CheckoutStatus.NotOwned;
            return owner == document.Username ? CheckoutStatus.OwnedByCurrentUser : CheckoutStatus.OwnedByOtherUser;
        }
    }

    public class Document
    {
        private readonly SortedDictionary<int, Element> m_elements = new SortedDictionary<int, Element>();
        private readonly Dictionary<string, Element> m_byUniqueId = new Dictionary<string, Element>();
        private readonly string m_episode;
        private int m_nextId = 100;
        private readonly WorksetTable m_worksets = new WorksetTable();

        /// <summary>Stand-in constructor: an empty project with its project information element.</summary>
        public Document(string title, string pathName = "")
        {
            Title = title;
            PathName = pathName;
            using (var md5 = MD5.Create())
                m_episode = new Guid(md5.ComputeHash(Encoding.UTF8.GetBytes(title))).ToString();
            ParameterBindings = new BindingMap(this);
            Create = new Creation.Document(this);
            m_worksets.Worksets.Add(new Workset(new WorksetId(0), "Workset1", true));
            ProjectInformation = Add(new ProjectInfo(title) { Category = AddCategory("Project Information") });
        }

        public string Title { get; }
        public string PathName { get; }
        public bool IsWorkshared { get; set; }
        /// <summary>Stand-in: the user working on this document (for checkout status).</summary>
        public string Username { get; set; } = "user";
        public bool IsLinked { get; internal set; }
        /// <summary>Stand-in: the central model's path of a workshared document.</summary>
        public string CentralModelPath { get; set; }
        public Settings Settings { get; } = new Settings();
        public BindingMap ParameterBindings { get; }
        public ProjectInfo ProjectInformation { get; }
        public Creation.Document Create { get; }
        internal Transaction OpenTransaction { get; set; }
        /// <summary>Stand-in: names of the committed transactions, oldest first.</summary>
        public List<string> CommittedTransactions { get; } = new List<string>();
        /// <summary>Stand-in: the options of each SynchronizeWithCentral call, oldest first.</summary>
        public List<SynchronizeWithCentralOptions> Synchronizations { get; } = new List<SynchronizeWithCentralOptions>();

        internal IEnumerable<Element> AllElements => m_elements.Values.ToList();
        internal ElementId NextId() => new ElementId(m_nextId++);

        internal void CheckModifiable()
        {
            if (OpenTransaction == null)
                throw new Exceptions.ModificationOutsideTransactionException("Document " + Title + " cannot be modified outside a transaction.");
        }

        /// <summary>Stand-in: adds a category to the document's settings (one id per name across documents).</summary>
        public Category AddCategory(string name, CategoryType type = CategoryType.Model)
        {
            var category = Category.GetOrCreate(name, type);
            if (!Settings.Categories.Items.Contains(category)) Settings.Categories.Items.Add(category);
            return category;
        }

        /// <summary>Stand-in: puts a new element into the document, giving it an id, a unique id and its parameters.</summary>
        public T Add<T>(T element) where T : Element
        {
            if (element.Document != null) throw new Exceptions.ArgumentException("The element already belongs to a document.");
            var id = NextId();
            element.Attach(this, id, m_episode + "-" + id.IntegerValue.ToString("x8"));
            if (element.Category != null) AddCategory(element.Category.Name, element.Category.CategoryType);
            m_elements.Add(id.IntegerValue, element);
            m_byUniqueId.Add(element.UniqueId, element);
            element.AddBuiltInParameters();
            AttachBoundParameters(element);
            element.OnAdded();
            return element;
        }

        internal void AttachBoundParameters(Element element)
        {
            if (element.Category == null) return;
            foreach (var pair in ParameterBindings.Items)
            {
                var binding = pair.Value as ElementBinding;
                if (binding == null || !binding.Categories.Contains(element.Category)) continue;
                if ((binding is TypeBinding) != element.IsElementType) continue;
                if (element.get_Parameter(pair.Key) == null) element.AddParameter(new Parameter(element, pair.Key, (object)null));
            }
        }

        public Element GetElement(ElementId id)
        {
            if (id == null) return null;
            m_elements.TryGetValue(id.IntegerValue, out var element);
            return element;
        }

        public Element GetElement(string uniqueId)
        {
            if (uniqueId == null) return null;
            m_byUniqueId.TryGetValue(uniqueId, out var element);
            return element;
        }

        /// <summary>Deletes the element and what depends on it (instances of a type, members of a group or assembly).</summary>
        public ICollection<ElementId> Delete(ElementId elementId)
        {
            CheckModifiable();
            var element = GetElement(elementId);
            if (element == null) throw new Exceptions.ArgumentException("The element " + elementId + " does not exist in " + Title + ".");
            var deleted = new List<ElementId>();
            DeleteWithDependents(element, deleted);
            return deleted;
        }

        private void DeleteWithDependents(Element element, List<ElementId> deleted)
        {
            if (!m_elements.Remove(element.Id.IntegerValue)) return;
            m_byUniqueId.Remove(element.UniqueId);
            deleted.Add(element.Id);
            var dependents = AllElements.Where(e => e.GetTypeId() == element.Id).ToList();
            if (element is Group group) dependents.AddRange(group.GetMemberIds().Select(GetElement).Where(e => e != null));
            if (element is AssemblyInstance assembly) dependents.AddRange(assembly.GetMemberIds().Select(GetElement).Where(e => e != null));
            foreach (var dependent in dependents) DeleteWithDependents(dependent, deleted);
            foreach (var owner in AllElements.OfType<Group>()) owner.m_memberIds.Remove(element.Id);
            foreach (var owner in AllElements.OfType<AssemblyInstance>()) owner.m_memberIds.Remove(element.Id);
        }

        public StorageType get_TypeOfStorage(BuiltInParameter parameterId) => BuiltInParameterInfo.Storage(parameterId);

        public ModelPath GetWorksharingCentralModelPath() => IsWorkshared ? new ModelPath(CentralModelPath ?? PathName) : null;

        public WorksetTable GetWorksetTable() => m_worksets;

        public Mechanical.Space GetSpaceAtPoint(XYZ point) =>
            AllElements.OfType<Mechanical.Space>().FirstOrDefault(s => s.ContainsPoint(point));

        public Architecture.Room GetRoomAtPoint(XYZ point) =>
            AllElements.OfType<Architecture.Room>().FirstOrDefault(r => r.ContainsPoint(point));

        public void SynchronizeWithCentral(TransactWithCentralOptions transactOptions, SynchronizeWithCentralOptions syncOptions)
        {
            if (!IsWorkshared)
                throw new Exceptions.InvalidOperationException("Document " + Title + " is not workshared.");
            if (OpenTransaction != null)
                throw new Exceptions.InvalidOperationException("Document " + Title + " has an open transaction.");
            Synchronizations.Add(syncOptions);
        }

        public override string ToString() => Title;
    }
}
