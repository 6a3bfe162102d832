// Revit API stand-in (see RevitAPI.cs): the element classes, locations, MEP, the UI and creation
// documents, exceptions and attributes.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB.Architecture;
using Autodesk.Revit.DB.Electrical;
using Autodesk.Revit.DB.ExtensibleStorage;
using Autodesk.Revit.DB.Mechanical;

namespace Autodesk.Revit.DB
{
    public class Element
    {
        private readonly List<Parameter> m_parameters = new List<Parameter>();
        private readonly Dictionary<Guid, Entity> m_entities = new Dictionary<Guid, Entity>();
        private Location m_location;
        private Solid m_solid;

        public Document Document { get; private set; }
        public ElementId Id { get; private set; }
        public string UniqueId { get; private set; }
        public virtual string Name { get; set; }
        public Category Category { get; set; }
        public ElementId LevelId { get; set; } = ElementId.InvalidElementId;
        public bool Pinned { get; set; }
        public ElementId AssemblyInstanceId { get; internal set; } = ElementId.InvalidElementId;
        /// <summary>Stand-in: the user who has borrowed the element in a workshared document.</summary>
        public string CheckedOutBy { get; set; }
        internal virtual bool IsElementType => false;

        public Location Location
        {
            get => m_location;
            set { m_location = value; if (value != null) value.Owner = this; }
        }

        public ParameterSet Parameters => new ParameterSet(m_parameters);

        internal void Attach(Document document, ElementId id, string uniqueId) { Document = document; Id = id; UniqueId = uniqueId; }

        internal virtual void OnAdded() { }

        internal virtual void AddBuiltInParameters()
        {
            if (Category != null) AddComputed(BuiltInParameter.ELEM_CATEGORY_PARAM, () => Category?.Id);
        }

        internal void AddParameter(Parameter parameter) => m_parameters.Add(parameter);

        internal void AddComputed(BuiltInParameter bip, Func<object> getter, Action<object> setter = null) =>
            m_parameters.Add(new Parameter(this, new InternalDefinition(bip), getter, setter));

        internal void AddStored(BuiltInParameter bip, object value) =>
            m_parameters.Add(new Parameter(this, new InternalDefinition(bip), value));

        /// <summary>Stand-in builder: gives a bound (or new, unbound) parameter its value without a transaction.</summary>
        public Parameter InitParameter(Definition definition, object value)
        {
            var parameter = get_Parameter(definition);
            if (parameter == null) AddParameter(parameter = new Parameter(this, definition, value));
            else parameter.Init(value);
            return parameter;
        }

        /// <summary>Stand-in builder: gives a stored built-in parameter its value without a transaction.</summary>
        public Parameter InitParameter(BuiltInParameter bip, object value)
        {
            var parameter = get_Parameter(bip);
            if (parameter == null) AddStored(bip, value);
            else parameter.Init(value);
            return get_Parameter(bip);
        }

        public Parameter get_Parameter(BuiltInParameter parameterId) =>
            m_parameters.FirstOrDefault(p => p.Definition is InternalDefinition d && d.BuiltInParameter == parameterId && parameterId != BuiltInParameter.INVALID);

        public Parameter get_Parameter(Definition definition) =>
            m_parameters.FirstOrDefault(p => p.Definition == definition
                || (definition is InternalDefinition d && d.BuiltInParameter != BuiltInParameter.INVALID
                    && p.Definition is InternalDefinition pd && pd.BuiltInParameter == d.BuiltInParameter));

        public Parameter get_Parameter(Guid guid) => m_parameters.FirstOrDefault(p => p.IsShared && p.GUID == guid);

        public IList<Parameter> GetParameters(string name) => m_parameters.Where(p => p.Definition.Name == name).ToList();

        internal Parameter GetParameterById(ElementId id) => m_parameters.FirstOrDefault(p => p.Id == id);

        public virtual ElementId GetTypeId() => ElementId.InvalidElementId;

        /// <summary>Stand-in builder: the element's solid geometry, in model coordinates.</summary>
        public void SetGeometry(Solid solid) => m_solid = solid;

        internal Solid Solid => m_solid;

        public virtual GeometryElement get_Geometry(Options options)
        {
            var objects = new List<GeometryObject>();
            if (m_solid != null) objects.Add(m_solid);
            return new GeometryElement(objects);
        }

        public Entity GetEntity(Schema schema)
        {
            if (schema != null && Schema.Lookup(schema.GUID) == schema && m_entities.TryGetValue(schema.GUID, out var entity))
                return entity.Copy();
            if (schema != null) m_entities.Remove(schema.GUID);
            return new Entity();
        }

        public void SetEntity(Entity entity)
        {
            if (entity == null || !entity.IsValid()) throw new Exceptions.ArgumentException("The entity is not valid.");
            Document?.CheckModifiable();
            m_entities[entity.SchemaGUID] = entity.Copy();
        }

        public bool DeleteEntity(Schema schema)
        {
            Document?.CheckModifiable();
            return m_entities.Remove(schema.GUID);
        }

        public override string ToString() => GetType().Name + " " + Id + " \"" + Name + "\"";
    }

    public class ElementType : Element
    {
        internal override bool IsElementType => true;
    }

    public class ProjectInfo : Element
    {
        public ProjectInfo(string name) { Name = name; }
    }

    /// <summary>A shared parameter's element, added when the parameter is bound; its id is the parameters' id.</summary>
    public class SharedParameterElement : Element
    {
        internal SharedParameterElement(ExternalDefinition definition) { Name = definition.Name; GuidValue = definition.GUID; }
        public Guid GuidValue { get; }
        public static SharedParameterElement Lookup(Document document, Guid guid) =>
            document.AllElements.OfType<SharedParameterElement>().FirstOrDefault(e => e.GuidValue == guid);
    }

    public class Level : Element
    {
        public Level(string name, double elevation) { Name = name; Elevation = elevation; }
        public double Elevation { get; set; }
        public double ProjectElevation => Elevation;

        internal override void AddBuiltInParameters()
        {
            if (Category == null) Category = Document.AddCategory("Levels", CategoryType.Annotation);
            base.AddBuiltInParameters();
            AddComputed(BuiltInParameter.LEVEL_ELEV, () => Elevation, v => Elevation = (double)v);
        }
    }

    public class FamilySymbol : ElementType
    {
        public FamilySymbol(Category category, string familyName, string name) { Category = category; FamilyName = familyName; Name = name; }
        public string FamilyName { get; }
        public bool IsActive { get; private set; }
        public void Activate() => IsActive = true;

        internal override void AddBuiltInParameters()
        {
            base.AddBuiltInParameters();
            AddComputed(BuiltInParameter.SYMBOL_NAME_PARAM, () => Name);
            AddComputed(BuiltInParameter.SYMBOL_FAMILY_NAME_PARAM, () => FamilyName);
        }
    }

    public class Instance : Element
    {
        public virtual Transform GetTransform()
        {
            var point = (Location as LocationPoint)?.Point ?? XYZ.Zero;
            var rotation = (Location as LocationPoint)?.Rotation ?? 0;
            return Transform.Create(point, rotation, false);
        }
    }

    public class FamilyInstance : Instance
    {
        public FamilyInstance(FamilySymbol symbol, XYZ point, Level level = null)
        {
            Symbol = symbol; Category = symbol.Category; Name = symbol.Name;
            Location = new LocationPoint(point);
            if (level != null) LevelId = level.Id;
        }

        public FamilySymbol Symbol { get; }
        public bool Mirrored { get; set; }
        public MEPModel MEPModel { get; } = new MEPModel();
        /// <summary>Stand-in builder: the family's spatial calculation point, if it has one.</summary>
        public XYZ SpatialElementCalculationPoint { get; set; }
        public bool HasSpatialElementCalculationPoint => SpatialElementCalculationPoint != null;
        public XYZ GetSpatialElementCalculationPoint() => SpatialElementCalculationPoint;
        private XYZ SpatialPoint => SpatialElementCalculationPoint ?? (Location as LocationPoint)?.Point;
        public Room Room => SpatialPoint == null ? null : Document?.GetRoomAtPoint(SpatialPoint);
        public Space Space => SpatialPoint == null ? null : Document?.GetSpaceAtPoint(SpatialPoint);
        public override ElementId GetTypeId() => Symbol.Id;

        public override Transform GetTransform()
        {
            var location = Location as LocationPoint;
            return Transform.Create(location?.Point ?? XYZ.Zero, location?.Rotation ?? 0, Mirrored);
        }

        public override GeometryElement get_Geometry(Options options) =>
            Solid == null ? new GeometryElement(new List<GeometryObject>()) : new GeometryElement(new List<GeometryObject> { new GeometryInstance(Solid) });

        internal override void AddBuiltInParameters()
        {
            base.AddBuiltInParameters();
            AddComputed(BuiltInParameter.SYMBOL_ID_PARAM, () => Symbol.Id);
            AddComputed(BuiltInParameter.ELEM_TYPE_PARAM, () => Symbol.Id);
            AddComputed(BuiltInParameter.FAMILY_LEVEL_PARAM, () => LevelId);
            AddComputed(BuiltInParameter.ROOM_NUMBER, () => Room?.Number);
            AddStored(BuiltInParameter.ALL_MODEL_MARK, null);
            AddStored(BuiltInParameter.ALL_MODEL_INSTANCE_COMMENTS, null);
        }

        /// <summary>A copy of this instance moved by offset, as placed by PlaceGroup / PlaceInstance.</summary>
        internal FamilyInstance CopyTo(Document document, XYZ offset)
        {
            var location = (LocationPoint)Location;
            var copy = new FamilyInstance(Symbol, location.Point + offset) { Mirrored = Mirrored, LevelId = LevelId };
            ((LocationPoint)copy.Location).Rotation = location.Rotation;
            copy.SetGeometry(Solid?.Translated(offset));
            document.Add(copy);
            foreach (Parameter parameter in Parameters)
                if (!parameter.IsReadOnly && parameter.HasValue)
                    copy.InitParameter(parameter.Definition, ParameterValue(parameter));
            return copy;
        }

        internal static object ParameterValue(Parameter parameter)
        {
            switch (parameter.StorageType)
            {
                case StorageType.Integer: return parameter.AsInteger();
                case StorageType.Double: return parameter.AsDouble();
                case StorageType.String: return parameter.AsString();
                case StorageType.ElementId: return parameter.AsElementId();
            }
            return null;
        }
    }

    public class Wall : Element
    {
        public Wall(Category category, XYZ start, XYZ end, Level level = null)
        {
            Category = category; Name = "Wall";
            Location = new LocationCurve(Line.CreateBound(start, end));
            if (level != null) LevelId = level.Id;
        }

        /// <summary>The exterior side: the wall line's direction turned a quarter to the right.</summary>
        public XYZ Orientation
        {
            get
            {
                var curve = ((LocationCurve)Location).Curve;
                var direction = (curve.GetEndPoint(1) - curve.GetEndPoint(0)).Normalize();
                return new XYZ(direction.Y, -direction.X, 0);
            }
        }
    }

    public class SpatialElement : Element
    {
        protected SpatialElement(string number, string name, Level level, Solid region, XYZ point)
        {
            Number = number; Name = name;
            if (level != null) LevelId = level.Id;
            SetGeometry(region);
            if (point != null) Location = new LocationPoint(point);
        }

        public string Number { get; set; }

        internal bool ContainsPoint(XYZ point) => Solid != null && Solid.Contains(point);

        internal override void AddBuiltInParameters()
        {
            base.AddBuiltInParameters();
            AddComputed(BuiltInParameter.ROOM_NUMBER, () => Number, v => Number = (string)v);
            AddComputed(BuiltInParameter.ROOM_NAME, () => Name, v => Name = (string)v);
        }
    }

    public class View : Element
    {
        public View(string name, Level genLevel = null) { Name = name; GenLevel = genLevel; }
        public Level GenLevel { get; }
        public string ViewName => Name;
        private string m_title;
        public string Title { get => m_title ?? Name; set => m_title = value; }

        internal override void AddBuiltInParameters()
        {
            if (Category == null) Category = Document.AddCategory("Views", CategoryType.Internal);
            base.AddBuiltInParameters();
        }
    }

    public class ViewPlan : View
    {
        public ViewPlan(string name, Level genLevel) : base(name, genLevel) { Title = "Floor Plan: " + name; }
    }

    public class ViewSheet : View
    {
        public ViewSheet(string number, string name) : base(name) { Title = "Sheet: " + number + " - " + name; }
    }

    public class GroupSet : IEnumerable
    {
        private readonly List<Group> m_items;
        internal GroupSet(IEnumerable<Group> items) { m_items = items.ToList(); }
        public int Size => m_items.Count;
        public IEnumerator GetEnumerator() => m_items.GetEnumerator();
    }

    public class GroupType : ElementType
    {
        public GroupType(string name) { Name = name; }
        public GroupSet Groups => new GroupSet(Document.AllElements.OfType<Group>().Where(g => g.GroupType == this));

        internal override void AddBuiltInParameters()
        {
            if (Category == null) Category = Document.AddCategory("Model Groups");
            base.AddBuiltInParameters();
        }
    }

    public class Group : Element
    {
        internal readonly List<ElementId> m_memberIds;

        public Group(GroupType groupType, XYZ point, IEnumerable<ElementId> memberIds = null)
        {
            GroupType = groupType; Category = groupType.Category; Name = groupType.Name;
            Location = new LocationPoint(point);
            m_memberIds = memberIds?.ToList() ?? new List<ElementId>();
        }

        public GroupType GroupType { get; }
        public IList<ElementId> GetMemberIds() => m_memberIds.ToList();
        public override ElementId GetTypeId() => GroupType.Id;

        internal override void AddBuiltInParameters()
        {
            if (Category == null) Category = GroupType.Category;
            base.AddBuiltInParameters();
            AddComputed(BuiltInParameter.ELEM_TYPE_PARAM, () => GroupType.Id);
            var point = ((LocationPoint)Location).Point;
            var levels = Document.AllElements.OfType<Level>().ToList();
            var level = levels.Where(l => l.ProjectElevation <= point.Z).OrderByDescending(l => l.ProjectElevation).FirstOrDefault()
                        ?? levels.OrderBy(l => l.ProjectElevation).FirstOrDefault();
            AddStored(BuiltInParameter.GROUP_LEVEL, level?.Id ?? ElementId.InvalidElementId);
            AddStored(BuiltInParameter.ALL_MODEL_INSTANCE_COMMENTS, null);
        }
    }

    public class AssemblyType : ElementType
    {
        public AssemblyType(string name, Category category) { Name = name; Category = category; }
    }

    public class AssemblyInstance : Element
    {
        internal readonly List<ElementId> m_memberIds;

        public AssemblyInstance(AssemblyType assemblyType, XYZ origin, IEnumerable<ElementId> memberIds)
        {
            AssemblyType = assemblyType; Category = assemblyType.Category;
            Location = new LocationPoint(origin);
            m_memberIds = memberIds.ToList();
        }

        internal AssemblyType AssemblyType { get; }
        public string AssemblyTypeName { get => AssemblyType.Name; set => AssemblyType.Name = value; }
        public override string Name { get => AssemblyType.Name; set { } }
        public ICollection<ElementId> GetMemberIds() => m_memberIds.ToList();
        public override ElementId GetTypeId() => AssemblyType.Id;

        internal override void OnAdded()
        {
            foreach (var id in m_memberIds)
            {
                var member = Document.GetElement(id);
                if (member != null) member.AssemblyInstanceId = Id;
            }
        }

        internal override void AddBuiltInParameters()
        {
            base.AddBuiltInParameters();
            AddComputed(BuiltInParameter.ELEM_TYPE_PARAM, () => AssemblyType.Id);
            AddStored(BuiltInParameter.ALL_MODEL_MARK, null);
        }

        /// <summary>Places a new instance of the type: copies of the members of the type's first instance, moved to location.</summary>
        public static AssemblyInstance PlaceInstance(Document document, ElementId assemblyTypeId, XYZ location)
        {
            document.CheckModifiable();
            var type = document.GetElement(assemblyTypeId) as AssemblyType
                       ?? throw new Exceptions.ArgumentException("The id " + assemblyTypeId + " is not an assembly type.");
            var template = document.AllElements.OfType<AssemblyInstance>().FirstOrDefault(a => a.AssemblyType == type);
            var members = new List<ElementId>();
            if (template != null)
            {
                var offset = location - ((LocationPoint)template.Location).Point;
                foreach (var member in template.GetMemberIds().Select(document.GetElement).OfType<FamilyInstance>())
                    members.Add(member.CopyTo(document, offset).Id);
            }
            return document.Add(new AssemblyInstance(type, location, members));
        }
    }

    public class RevitLinkType : ElementType
    {
        public RevitLinkType(string name) { Name = name; }
        /// <summary>Stand-in: whether the linked file is loaded.</summary>
        public bool IsLoaded { get; set; } = true;
        public void Reload() => IsLoaded = true;

        internal override void AddBuiltInParameters()
        {
            if (Category == null) Category = Document.AddCategory("RVT Links");
            base.AddBuiltInParameters();
        }
    }

    public class RevitLinkInstance : Instance
    {
        private readonly Document m_linkDocument;

        public RevitLinkInstance(RevitLinkType linkType, Document linkDocument)
        {
            LinkType = linkType; Category = linkType.Category;
            m_linkDocument = linkDocument;
            linkDocument.IsLinked = true;
        }

        internal RevitLinkType LinkType { get; }
        public WorksetId WorksetId { get; } = new WorksetId(0);
        public Document GetLinkDocument() => LinkType.IsLoaded ? m_linkDocument : null;
        public override ElementId GetTypeId() => LinkType.Id;

        internal override void AddBuiltInParameters()
        {
            if (Category == null) Category = LinkType.Category;
            if (Name == null) Name = LinkType.Name + " : " + Document.AllElements.OfType<RevitLinkInstance>().Count(l => l.LinkType == LinkType);
            base.AddBuiltInParameters();
        }
    }

    public class ElementSet : IEnumerable
    {
        private readonly List<Element> m_items;
        internal ElementSet(IEnumerable<Element> items) { m_items = items.ToList(); }
        public int Size => m_items.Count;
        public IEnumerator GetEnumerator() => m_items.GetEnumerator();
    }

    // ---------------------------------------------------------------- locations and moves

    public class Location
    {
        internal Element Owner { get; set; }

        public virtual bool Move(XYZ translation) => false;
        public virtual bool Rotate(Line axis, double angle) => false;

        protected void CheckModifiable() => Owner?.Document?.CheckModifiable();

        /// <summary>Groups and assemblies carry their members along.</summary>
        protected IEnumerable<Element> Members()
        {
            IEnumerable<ElementId> ids = Owner is Group g ? g.GetMemberIds() : Owner is AssemblyInstance a ? a.GetMemberIds() : null;
            return ids == null ? Enumerable.Empty<Element>() : ids.Select(Owner.Document.GetElement).Where(e => e != null);
        }
    }

    public class LocationPoint : Location
    {
        public LocationPoint(XYZ point) { Point = point; }
        public XYZ Point { get; private set; }
        public double Rotation { get; internal set; }

        public override bool Move(XYZ translation)
        {
            CheckModifiable();
            Point = Point + translation;
            Owner?.SetGeometry(Owner.Solid?.Translated(translation));
            foreach (var member in Members()) member.Location?.Move(translation);
            return true;
        }

        public override bool Rotate(Line axis, double angle)
        {
            CheckModifiable();
            Point = XYZ.RotateAboutVertical(Point, axis.Origin, angle);
            Rotation += angle;
            foreach (var member in Members()) member.Location?.Rotate(axis, angle);
            return true;
        }
    }

    public class LocationCurve : Location
    {
        public LocationCurve(Curve curve) { Curve = curve; }
        public Curve Curve { get; private set; }

        public override bool Move(XYZ translation)
        {
            CheckModifiable();
            Curve = Line.CreateBound(Curve.GetEndPoint(0) + translation, Curve.GetEndPoint(1) + translation);
            return true;
        }

        public override bool Rotate(Line axis, double angle)
        {
            CheckModifiable();
            Curve = Line.CreateBound(XYZ.RotateAboutVertical(Curve.GetEndPoint(0), axis.Origin, angle),
                XYZ.RotateAboutVertical(Curve.GetEndPoint(1), axis.Origin, angle));
            return true;
        }
    }

    public static class ElementTransformUtils
    {
        public static void MoveElement(Document document, ElementId elementId, XYZ translation)
        {
            document.CheckModifiable();
            var element = document.GetElement(elementId) ?? throw new Exceptions.ArgumentException("No element " + elementId + ".");
            if (element.Location == null || !element.Location.Move(translation))
                throw new Exceptions.InvalidOperationException("The element " + elementId + " cannot be moved.");
        }

        public static void RotateElement(Document document, ElementId elementId, Line axis, double angle)
        {
            document.CheckModifiable();
            var element = document.GetElement(elementId) ?? throw new Exceptions.ArgumentException("No element " + elementId + ".");
            if (element.Location == null || !element.Location.Rotate(axis, angle))
                throw new Exceptions.InvalidOperationException("The element " + elementId + " cannot be rotated.");
        }
    }

    // ---------------------------------------------------------------- MEP

    public class Connector
    {
        internal Connector(int id, Element owner, double flow) { Id = id; Owner = owner; Flow = flow; }
        public int Id { get; }
        public Element Owner { get; }
        public double Flow { get; }
        public MEPSystem MEPSystem { get; internal set; }
        public bool IsConnected => LinkedConnector != null;
        internal Connector LinkedConnector { get; set; }
        public MEPConnectorInfo GetMEPConnectorInfo() => new MEPConnectorInfo(LinkedConnector);
    }

    public class MEPConnectorInfo
    {
        internal MEPConnectorInfo(Connector linked) { LinkedConnector = linked; }
        public Connector LinkedConnector { get; }
    }

    public class ConnectorSet : IEnumerable
    {
        internal readonly List<Connector> Items = new List<Connector>();
        public int Size => Items.Count;
        public IEnumerator GetEnumerator() => Items.GetEnumerator();
    }

    public class ConnectorManager
    {
        public ConnectorSet Connectors { get; } = new ConnectorSet();
    }

    public class MEPModel
    {
        public ConnectorManager ConnectorManager { get; } = new ConnectorManager();
        public ElectricalSystemSet ElectricalSystems => new ElectricalSystemSet(ConnectorManager.Connectors.Items.Select(c => c.MEPSystem).OfType<ElectricalSystem>().Distinct());
    }

    /// <summary>A system from base equipment to members; each member gets a connector linked to a new one on the equipment.</summary>
    public class MEPSystem : Element
    {
        private readonly List<FamilyInstance> m_members;

        public MEPSystem(string name, FamilyInstance baseEquipment, IEnumerable<FamilyInstance> members, double flowPerMember = 1.0)
        {
            Name = name; BaseEquipment = baseEquipment; m_members = members.ToList();
            BaseEquipmentConnector = baseEquipment == null ? null : NewConnector(baseEquipment, flowPerMember * m_members.Count);
            foreach (var member in m_members)
            {
                var memberConnector = NewConnector(member, flowPerMember);
                var equipmentSide = NewConnector(baseEquipment, flowPerMember);
                memberConnector.LinkedConnector = equipmentSide;
                equipmentSide.LinkedConnector = memberConnector;
            }
        }

        private Connector NewConnector(FamilyInstance owner, double flow)
        {
            var set = owner.MEPModel.ConnectorManager.Connectors.Items;
            var connector = new Connector(set.Count + 1, owner, flow) { MEPSystem = this };
            set.Add(connector);
            return connector;
        }

        public FamilyInstance BaseEquipment { get; }
        public Connector BaseEquipmentConnector { get; }
        public ElementSet Elements => new ElementSet(m_members);
    }

    // ---------------------------------------------------------------- UI-less parts of the host

    namespace Structure
    {
        public enum StructuralType { NonStructural, Beam, Brace, Column, Footing, UnknownFraming }
    }
}

namespace Autodesk.Revit.DB.Architecture
{
    public class Room : SpatialElement
    {
        public Room(string number, string name, Level level, Solid region, XYZ point = null) : base(number, name, level, region, point) { }

        internal override void AddBuiltInParameters()
        {
            if (Category == null) Category = Document.AddCategory("Rooms");
            base.AddBuiltInParameters();
        }
    }
}

namespace Autodesk.Revit.DB.Mechanical
{
    public class Space : SpatialElement
    {
        public Space(string number, string name, Level level, Solid region, XYZ point = null) : base(number, name, level, region, point) { }

        internal override void AddBuiltInParameters()
        {
            if (Category == null) Category = Document.AddCategory("MEP Spaces");
            base.AddBuiltInParameters();
        }
    }

    public class MechanicalSystem : MEPSystem
    {
        public MechanicalSystem(string name, FamilyInstance baseEquipment, IEnumerable<FamilyInstance> members) : base(name, baseEquipment, members) { }
    }
}

namespace Autodesk.Revit.DB.Plumbing
{
    public class PipingSystem : MEPSystem
    {
        public PipingSystem(string name, FamilyInstance baseEquipment, IEnumerable<FamilyInstance> members) : base(name, baseEquipment, members) { }
    }
}

namespace Autodesk.Revit.DB.Electrical
{
    public enum CircuitType { Circuit = 0, Spare = 1, Space = 2 }

    public class ElectricalSystem : MEPSystem
    {
        public ElectricalSystem(string circuitNumber, FamilyInstance panel, IEnumerable<FamilyInstance> members, double loadPerMember)
            : base(circuitNumber, panel, members, loadPerMember)
        {
            CircuitNumber = circuitNumber;
            PanelName = panel.Name;
            TrueLoad = loadPerMember * Elements.Size;
        }

        public string CircuitNumber { get; }
        public CircuitType CircuitType { get; set; }
        public double Rating { get; set; }
        public int PolesNumber { get; set; } = 1;
        public string PanelName { get; }
        public double Voltage { get; set; } = 230;
        public string WireSizeString { get; set; } = "";
        public double TrueLoad { get; }
        public double TrueCurrent => Voltage == 0 ? 0 : TrueLoad / Voltage;
        public int StartSlot { get; set; } = 1;
    }

    public class ElectricalSystemSet : IEnumerable
    {
        private readonly List<ElectricalSystem> m_items;
        internal ElectricalSystemSet(IEnumerable<ElectricalSystem> items) { m_items = items.ToList(); }
        public int Size => m_items.Count;
        public ElectricalSystemSetIterator ForwardIterator() => new ElectricalSystemSetIterator(m_items);
        public IEnumerator GetEnumerator() => m_items.GetEnumerator();
    }

    public class ElectricalSystemSetIterator : StandInIterator<ElectricalSystem>
    {
        internal ElectricalSystemSetIterator(IEnumerable<ElectricalSystem> items) : base(items) { }
    }
}

namespace Autodesk.Revit.Creation
{
    using Autodesk.Revit.DB;

    public class Document
    {
        private readonly DB.Document m_document;
        internal Document(DB.Document document) { m_document = document; }

        /// <summary>Places an instance; the point's Z is taken from the level's elevation.</summary>
        public FamilyInstance NewFamilyInstance(XYZ location, FamilySymbol symbol, Level level, DB.Structure.StructuralType structuralType)
        {
            m_document.CheckModifiable();
            if (!symbol.IsActive) throw new Exceptions.ArgumentException("The symbol " + symbol.Name + " is not active.");
            var point = location + new XYZ(0, 0, level?.ProjectElevation ?? 0);
            return m_document.Add(new FamilyInstance(symbol, point, level));
        }

        /// <summary>Places a group of the type at the point, with copies of the members of the type's first group.</summary>
        public Group PlaceGroup(XYZ location, GroupType groupType)
        {
            m_document.CheckModifiable();
            var template = groupType.Groups.Cast<Group>().FirstOrDefault();
            var members = new List<ElementId>();
            if (template != null)
            {
                var offset = location - ((LocationPoint)template.Location).Point;
                foreach (var member in template.GetMemberIds().Select(m_document.GetElement).OfType<FamilyInstance>())
                    members.Add(member.CopyTo(m_document, offset).Id);
            }
            return m_document.Add(new Group(groupType, location, members));
        }
    }
}

namespace Autodesk.Revit.UI
{
    using Autodesk.Revit.DB;

    public class ExternalCommandData
    {
        public ExternalCommandData(UIApplication application) { Application = application; }
        public UIApplication Application { get; }
    }

    public class UIApplication
    {
        public UIApplication(UIDocument activeUIDocument) { ActiveUIDocument = activeUIDocument; }
        public UIDocument ActiveUIDocument { get; set; }
    }

    public interface IExternalEventHandler
    {
        void Execute(UIApplication app);
        string GetName();
    }

    public enum ExternalEventRequest { Accepted, Pending }

    /// <summary>
    /// An event that Revit, once it is raised, runs on its API thread when idle. Stand-in: the host
    /// does Revit's part with RunRaised on its API thread.
    /// </summary>
    public class ExternalEvent
    {
        private static readonly List<ExternalEvent> s_raised = new List<ExternalEvent>();
        private readonly IExternalEventHandler m_handler;

        private ExternalEvent(IExternalEventHandler handler) { m_handler = handler; }

        public static ExternalEvent Create(IExternalEventHandler handler) => new ExternalEvent(handler);

        public ExternalEventRequest Raise()
        {
            lock (s_raised)
            {
                if (s_raised.Contains(this)) return ExternalEventRequest.Pending;
                s_raised.Add(this);
                return ExternalEventRequest.Accepted;
            }
        }

        /// <summary>Stand-in: what Revit does when idle, runs the handler of each raised event once.</summary>
        public static void RunRaised(UIApplication application)
        {
            List<ExternalEvent> raised;
            lock (s_raised) { raised = s_raised.ToList(); s_raised.Clear(); }
            foreach (var externalEvent in raised) externalEvent.m_handler.Execute(application);
        }
    }

    public class UIDocument
    {
        private View m_activeView;
        private readonly List<UIView> m_openViews = new List<UIView>();

        public UIDocument(Document document) { Document = document; }

        public Document Document { get; }

        /// <summary>The view shown; until one is set, the first plan (or view) of the document.</summary>
        public View ActiveView
        {
            get
            {
                if (m_activeView == null || Document.GetElement(m_activeView.Id) == null)
                {
                    var views = new FilteredElementCollector(Document).OfClass(typeof(View)).Cast<View>().ToList();
                    m_activeView = views.OfType<ViewPlan>().FirstOrDefault() ?? views.FirstOrDefault();
                }
                if (m_activeView != null && m_openViews.All(v => v.ViewId != m_activeView.Id)) m_openViews.Add(new UIView(m_activeView.Id));
                return m_activeView;
            }
            set
            {
                if (value == null || value.Document != Document) throw new Exceptions.ArgumentException("The view is not in the active document.");
                m_activeView = value;
                if (m_openViews.All(v => v.ViewId != value.Id)) m_openViews.Add(new UIView(value.Id));
            }
        }

        public IList<UIView> GetOpenUIViews()
        {
            var unused = ActiveView;
            return m_openViews.ToList();
        }
    }

    public class UIView
    {
        internal UIView(ElementId viewId) { ViewId = viewId; }
        public ElementId ViewId { get; }
        /// <summary>Stand-in: the corners of the last zoom rectangle.</summary>
        public XYZ[] ZoomCorners { get; private set; }
        public void ZoomAndCenterRectangle(XYZ viewCorner1, XYZ viewCorner2) => ZoomCorners = new[] { viewCorner1, viewCorner2 };
    }
}

namespace Autodesk.Revit.Exceptions
{
    public class ArgumentException : System.ArgumentException
    {
        public ArgumentException(string message) : base(message) { }
    }

    public class InvalidOperationException : System.InvalidOperationException
    {
        public InvalidOperationException(string message) : base(message) { }
    }

    public class ModificationOutsideTransactionException : InvalidOperationException
    {
        public ModificationOutsideTransactionException(string message) : base(message) { }
    }
}

namespace Autodesk.Revit.Attributes
{
    public enum TransactionMode { Manual, ReadOnly }

    [AttributeUsage(AttributeTargets.Class)]
    public class TransactionAttribute : Attribute
    {
        public TransactionAttribute(TransactionMode mode) { Mode = mode; }
        public TransactionMode Mode { get; }
    }
}
