/*
 * Static helpers build Revit element queries and read element properties such as room number,
 * space number and plan rotation, across a host document and its loaded links. Most query methods
 * assemble ElementFilter objects, with class filters OR-ed together and category or parameter
 * rules AND-ed on top, and many return the FilteredElementCollector without iterating it.
 * Higher-level methods compose the lower ones: GetAllInstancesInDocument feeds model categories
 * into ByClassesAndCategories, ByRoomNumberInLinks chooses between BySpaceNumber and ByRoomNumber
 * per document, and the link helpers start from ByClasses with RevitLinkInstance. Groups and
 * assemblies are resolved by scanning their members for the first one that yields a value. The
 * class keeps no state, so every call reads only the document or element passed in.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.Architecture;
using Autodesk.Revit.DB.Mechanical;
using System;
using System.Collections.Generic;
using System.Linq;
using System.IO;

namespace RevitInteractionLibrary
{
    /// <summary>
    /// Mixes plain static helpers with extension methods on Document and Element; the extension
    /// ones, such as GetLevelByElevation and GetElementRotation, can be called as if they were
    /// instance members.
    /// </summary>
    public static class ElementCollector
    {
        /// <summary>
        /// Get elements by the collection of element ids.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="elementIds"></param>
        /// <returns></returns>
        public static IEnumerable<Element> ByElementIds(Document document, IEnumerable<ElementId> elementIds)
        {
            // A null document gives null rather than an empty list, so callers must handle both
            // results.
            if (document == null)
            {
                return null;
            }

            var elements = new List<Element>();
                foreach (var elementId in elementIds)
                {
                    Element element;
                    // Ids for which GetElement returns null are skipped, so the result can be
                    // shorter than the input; the elements that are found keep the input order.
                    if ((element = document.GetElement(elementId)) != null)
                    {
                        elements.Add(element);
                    }
                }
            return elements;
        }

        #region Level collector

        /// <summary>
        /// Returns the highest level that lies strictly below the given elevation; if none is
        /// below, it falls back to the lowest level. Example with levels at 0, 10 and 20: elevation
        /// 15 gives the level at 10, elevation 10 gives the level at 0 because the test is strict,
        /// and elevation -5 gives the level at 0. The elevation is compared with ProjectElevation,
        /// so it must be in the same internal units.
        /// </summary>
        public static Level GetLevelByElevation(this Document document , double elevation)
        {
            var levelFilter = new ElementClassFilter(typeof(Level));
            // ToList materializes the levels once, so the Where query and the fallback both reuse
            // this list instead of running the collector again.
            var levels = new FilteredElementCollector(document).WherePasses(levelFilter).Cast<Level>().ToList();
            // levelsBelow is a deferred LINQ query, so Any, First and the inner Max each enumerate
            // the list again; with the usual small number of levels this cost is negligible.
            var levelsBelow = levels.Where(x => x.ProjectElevation < elevation);

            if (levelsBelow.Any())
            {
                // Exact double equality works here because the compared value is read from the
                // same Level objects that Max scanned.
                return levelsBelow.First(x => x.ProjectElevation == levelsBelow.Max(y => y.ProjectElevation));
            }

            // If the document has no levels at all, First throws InvalidOperationException.
            return levels.First(x => x.ProjectElevation == levels.Min(y => y.ProjectElevation));
        }

        #endregion

        #region Class collector

        /// <summary>
        ///     Get elements by class type.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="types"></param>
        /// <returns></returns>
        public static FilteredElementCollector ByClasses(Document document, IEnumerable<Type> types)
        {
            // Returns null for a null document; otherwise one ElementClassFilter per type is
            // OR-ed, so an element passes if it is of any of the given classes.
            if (document == null)
            {
                return null;
            }

            var elementFilters = new List<ElementFilter>();
            foreach (var type in types)
            {
                elementFilters.Add(new ElementClassFilter(type));
            }
            var collector = new FilteredElementCollector(document).WherePasses(new LogicalOrFilter(elementFilters));
            return collector;
        }

        #endregion

    #region Class and Categories collector

    /// <summary>
    ///     Get elements by category types and class type.
    /// </summary>
    /// <param name="document"></param>
    /// <param name="categoryIds"></param>
    /// <param name="types"></param>
    /// <returns></returns>
        public static FilteredElementCollector ByClassesAndCategories(Document document,
            IEnumerable<ElementId> categoryIds, IEnumerable<Type> types)
        {
            // A null document yields null, as in the other collector builders.
            if (document == null)
            {
                return null;
            }

            var elementFilters = new List<ElementFilter>();

            // Ensures that Space and Room, when both are requested, add a single SpatialElement
            // class filter rather than two.
            var containsSpatialElementCategory = false;
            foreach (var type in types)
            {
                // A type whose ElementClassFilter construction throws is dropped by the empty
                // catch, so the final filter may cover fewer classes than requested and no error
                // reaches the caller.
                try
                {
                    // Space and Room are replaced by their base class SpatialElement, so the class
                    // filter alone accepts any SpatialElement subclass and the category rule
                    // applied below is what narrows the match.
                    if ((type == typeof(Space) || type == typeof(Room)) && containsSpatialElementCategory == false)
                    {
                        elementFilters.Add(new ElementClassFilter(typeof(SpatialElement)));
                        containsSpatialElementCategory = true;
                    }
                    else if (type != typeof (Space) && type != typeof (Room))
                    {
                        elementFilters.Add(new ElementClassFilter(type));
                    }
                }
                catch
                {
                    // intentionally left empty
                }
            }

            LogicalOrFilter logicalOrFilter = null;
            // If every type was dropped or types was empty, no class filter exists and only the
            // category rule applies.
            if (elementFilters.Count > 0)
            {
                logicalOrFilter = new LogicalOrFilter(elementFilters);
            }

            // All category ids go into one FilterCategoryRule, so an element passes when its
            // category is any one of them.
            var filterCategoryRule = new FilterCategoryRule(categoryIds.ToList());
            var filter = new ElementParameterFilter(filterCategoryRule);
            ElementFilter combinedFilter = null;
            if (logicalOrFilter != null)
            {
                // The AND requires both a listed category and one of the listed classes. Example:
                // categories Doors and Windows with the type FamilyInstance keeps placed doors and
                // windows but not their FamilySymbol types.
                combinedFilter = new LogicalAndFilter(filter, logicalOrFilter);
            }
            else
            {
                combinedFilter = filter;
            }
            var collector = new FilteredElementCollector(document).WherePasses(combinedFilter);
            return collector;
        }

        /// <summary>
        ///     Get elements by category strings and class type.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="categoryNames"></param>
        /// <param name="types"></param>
        /// <returns></returns>
        public static FilteredElementCollector ByClassesAndCategories(Document document,
            IEnumerable<string> categoryNames, IEnumerable<Type> types)
        {
            if (document == null)
            {
                return null;
            }

            var elementFilters = new List<ElementFilter>();

            var containsSpatialElementCategory = false;

            // The class list is built exactly as in the id-based overload, including the
            // SpatialElement substitution and the silent drop of types that throw.
            foreach (var type in types)
            {
                try
                {
                    if ((type == typeof(Space) || type == typeof(Room)) && containsSpatialElementCategory == false)
                    {
                        elementFilters.Add(new ElementClassFilter(typeof(SpatialElement)));
                        containsSpatialElementCategory = true;
                    }
                    else if (type != typeof(Space) && type != typeof(Room))
                    {
                        elementFilters.Add(new ElementClassFilter(type));
                    }
                }
                catch
                {
                    // intentionally left empty
                }
            }
            LogicalOrFilter logicalOrFilter = null;
            if (elementFilters.Count > 0)
            {
                logicalOrFilter = new LogicalOrFilter(elementFilters);
            }

            var elementIds = new List<ElementId>();
            // Each name is looked up through document.Settings.Categories, and names for which the
            // lookup gives null are skipped rather than causing a failure.
            foreach (var categoryName in categoryNames)
            {
                var category = document.Settings.Categories.get_Item(categoryName);
                if (category != null)
                {
                    elementIds.Add(category.Id);
                }
            }

            ElementFilter filter = null;
            // The category rule is built only when at least one name resolved; otherwise filter
            // stays null here.
            if (elementIds.Count() > 0)
            {
                var filterCategoryRule = new FilterCategoryRule(elementIds.ToList());
                var categoryFilter = new ElementParameterFilter(filterCategoryRule);
                if (logicalOrFilter != null)
                {
                    filter = new LogicalAndFilter(categoryFilter, logicalOrFilter);
                }
                else
                {
                    filter = categoryFilter;
                }
            }

            // With no resolved category but some class filters, the class OR alone is used, so
            // unresolved names widen the result to every element of those classes.
            if (filter == null && logicalOrFilter != null)
            {
                filter = logicalOrFilter;
            }

            // Four outcomes: classes and categories give the AND, only categories give the
            // category filter, only classes give the OR, and neither gives null from the final
            // return.
            if (filter != null)
            {
            var collector = new FilteredElementCollector(document).WherePasses(filter);
            return collector;
            }

            return null;
            }

        #endregion

        #region GetElementProperties

        /// <summary>
        ///     Get space number from a family instance, or from the first family instance member of a group or assembly that has one.
        /// </summary>
        /// <param name="element"></param>
        /// <returns></returns>
        public static string GetElementSpaceNumber(this Element element)
        {
            // string.Empty is also the result for elements that are not a FamilyInstance, Group or
            // AssemblyInstance.
            var spaceNumber = string.Empty;
            var familyInstance = element as FamilyInstance;

            if (familyInstance != null)
            {
                spaceNumber = GetFamilyInstanceSpace(familyInstance);
            }
            else
            {
                var group = element as Group;
                if (group != null)
                {
                    // Members are scanned in GetMemberIds order, and the scan stops at the first
                    // FamilyInstance with a non-empty space number; members that are not family
                    // instances, nested groups among them, are not searched.
                    foreach (var memberId in group.GetMemberIds())
                    {
                        if (element.Document.GetElement(memberId) is FamilyInstance memberFamilyInstance)
                        {
                            spaceNumber = GetFamilyInstanceSpace(memberFamilyInstance);
                            if (string.IsNullOrEmpty(spaceNumber) == false)
                            {
                                break;
                            }
                        }
                    }
                }
                else
                {
                    AssemblyInstance assembly;
                    if ((assembly = element as AssemblyInstance) != null)
                    {
                        // Assemblies are searched the same way as groups.
                        foreach (var memberId in assembly.GetMemberIds())
                        {
                            if (element.Document.GetElement(memberId) is FamilyInstance memberFamilyInstance)
                            {
                                spaceNumber = GetFamilyInstanceSpace(memberFamilyInstance);
                                if (string.IsNullOrEmpty(spaceNumber) == false)
                                {
                                    break;
                                }
                            }
                        }
                    }
                }
            }
            return spaceNumber;
        }

        /// <summary>
        /// Finds the MEP space containing a representative point of the instance and returns its
        /// Number, or string.Empty when no point is available or no space contains it. The spatial
        /// calculation point defined in the family takes precedence over the insertion point; an
        /// instance without a calculation point and without a LocationPoint has no point and
        /// returns empty.
        /// </summary>
        public static string GetFamilyInstanceSpace(FamilyInstance familyInstance)
        {
            XYZ point = null;
            if (familyInstance.HasSpatialElementCalculationPoint)
            {
                point = familyInstance.GetSpatialElementCalculationPoint();
            }
            else
            {
                if (familyInstance.Location is LocationPoint locationPoint)
                {
                    point = locationPoint.Point;
                }
            }

            if (point != null)
            {
                // GetSpaceAtPoint is called on the instance's own document, so only spaces in that
                // document are considered.
                var space = familyInstance.Document.GetSpaceAtPoint(point);

                    if (space != null)
                    {
                    return space.Number;
                }
            }
            return string.Empty;
        }

        /// <summary>
        /// Reads the ROOM_NUMBER built-in parameter of a family instance, or of the first group or
        /// assembly member on which the parameter exists. Unlike GetElementSpaceNumber, the member
        /// scan stops as soon as the parameter is present, even if its value is empty, so a later
        /// member with a filled value is not reached.
        /// </summary>
        public static string GetElementRoomNumber(this Element element)
        {
            Parameter parameter = null;
            FamilyInstance familyInstance;
            if ((familyInstance = element as FamilyInstance) != null)
            {
                parameter = familyInstance.get_Parameter(BuiltInParameter.ROOM_NUMBER);
            }
            else
            {
                Group group;
                if ((group = element as Group) != null)
                {
                    foreach (var memberId in group.GetMemberIds())
                    {
                        FamilyInstance memberFamilyInstance;
                        if ((memberFamilyInstance = element.Document.GetElement(memberId) as FamilyInstance) !=
                            null)
                        {
                            parameter = memberFamilyInstance.get_Parameter(BuiltInParameter.ROOM_NUMBER);
                            if (parameter != null)
                            {
                                break;
                            }
                        }
                    }
                }
                else
                {
                    AssemblyInstance assembly;
                    if ((assembly = element as AssemblyInstance) != null)
                    {
                        foreach (var memberId in assembly.GetMemberIds())
                        {
                            FamilyInstance memberFamilyInstance;
                            if ((memberFamilyInstance = element.Document.GetElement(memberId) as FamilyInstance) !=
                                null)
                            {
                                parameter = memberFamilyInstance.get_Parameter(BuiltInParameter.ROOM_NUMBER);
                                if (parameter != null)
                                {
                                    break;
                                }
                            }
                        }
                    }
                }
            }
            if (parameter != null)
            {
                return parameter.AsString();
            }

            // Elements of other types, and groups or assemblies with no member carrying the
            // parameter, give string.Empty.
            return string.Empty;
        }

        #endregion

        /// <summary>
        /// Get family symbols, family instances, spatial elements, assemblies and groups of the document.
        /// </summary>
        /// <param name="document"></param>
        /// <returns></returns>
        public static FilteredElementCollector GetAllElementsInDocument(Document document)
        {
            // Type classes (FamilySymbol, AssemblyType, GroupType) and instance classes are both
            // included, so the collector mixes element types with placed elements; an element
            // passes if it matches any of the seven class filters.
            List<ElementFilter> elementFilters = new List<ElementFilter>();
            elementFilters.Add(new ElementClassFilter(typeof(FamilySymbol)));
            elementFilters.Add(new ElementClassFilter(typeof(FamilyInstance)));
            elementFilters.Add(new ElementClassFilter(typeof(SpatialElement)));
            elementFilters.Add(new ElementClassFilter(typeof(AssemblyInstance)));
            elementFilters.Add(new ElementClassFilter(typeof(AssemblyType)));
            elementFilters.Add(new ElementClassFilter(typeof(Group)));
            elementFilters.Add(new ElementClassFilter(typeof(GroupType)));

            var collector = new FilteredElementCollector(document)
                .WherePasses(new LogicalOrFilter(elementFilters));

            return collector;
        }

        /// <summary>
        /// Get family and assembly instances of the document that belong to model categories.
        /// </summary>
        /// <param name="document"></param>
        /// <returns></returns>
        public static FilteredElementCollector GetAllInstancesInDocument(Document document)
        {
            // Neither FamilyInstance nor AssemblyInstance is Space or Room, so no SpatialElement
            // substitution happens inside ByClassesAndCategories.
            List<Type> elementTypesToGet = new List<Type>();
            elementTypesToGet.Add(typeof(FamilyInstance));
            elementTypesToGet.Add(typeof(AssemblyInstance));

            List<ElementId> modelCategoryList = new List<ElementId>();
            foreach (Category category in document.Settings.Categories)
            {
                // Only include Model categories for filtering
                if (category.CategoryType == CategoryType.Model)
                {
                    modelCategoryList.Add(category.Id);
                }
            }
            // The id-based overload ANDs the model categories with the two classes, so instances
            // whose category type is not Model, such as annotation categories, are left out.
            var collector = ByClassesAndCategories(document, modelCategoryList, elementTypesToGet);
            return collector;
        }

        /// <summary>
        /// Returns the first element found for each pair of category and .NET class, drawn from the
        /// mixed type-and-instance collector of GetAllElementsInDocument. The key is the category's
        /// integer id together with the GUID of the element's runtime type, so a door FamilySymbol
        /// and a door FamilyInstance are both kept while a second door instance is dropped.
        /// </summary>
        public static IEnumerable<Element> GetOneElementOfEachTypeAndCategory(Document document)
        {
            var collector = GetAllElementsInDocument(document);
            var elementTypes = new List<Element>();
            foreach (var element in collector)
            {
                // Each candidate is checked against every element kept so far, so the work grows
                // with the number of kept elements times the number of collected elements.
                if(elementTypes.Any(x => x.Category.Id.IntegerValue == element.Category.Id.IntegerValue && x.GetType().GUID == element.GetType().GUID) == false)
                {
                    elementTypes.Add(element);
                }
            }

            return elementTypes;
        }

        /// <summary>
        /// Returns the plan rotation in radians of a point-located element, read from the first
        /// family instance or wall found by GetRotationElement and normalized to -π to π; any other
        /// case returns 0. AngleOnPlaneTo measures counterclockwise about -Z from the element's X
        /// axis to global X, which equals the element's counterclockwise turn seen from above.
        /// Example: an instance turned 90° has BasisX (0,1,0) and gives π/2; one turned 270° gives
        /// 3π/2, which NormalizeAngle maps to -π/2.
        /// </summary>
        public static double GetElementRotation(this Element element)
        {
            // The LocationPoint test applies to the element passed in, not to the member that
            // GetRotationElement finds, so a group or assembly is measured only if it has a
            // LocationPoint itself.
            if (element.Location is LocationPoint)
            {
                var rotationElement = GetRotationElement(element);
                if (rotationElement is FamilyInstance rotationInstance)
                {
                    var transform = rotationInstance.GetTransform();
                    var vectorToCompareTo = XYZ.BasisX;
                    var normal = -XYZ.BasisZ;

                    double angle = transform.BasisX.AngleOnPlaneTo(vectorToCompareTo, normal);
                    return NormalizeAngle(angle);
                }

                // For a wall, the facing direction from Orientation takes the place of the
                // transform's X axis.
                if (rotationElement is Wall wall)
                {
                    var vectorToCompareTo = XYZ.BasisX;
                    var normal = -XYZ.BasisZ;

                    double angle = wall.Orientation.AngleOnPlaneTo(vectorToCompareTo, normal);
                    return NormalizeAngle(angle);
                }
            }

            return 0;
        }

        /// <summary>
        /// Returns the element itself when it is a FamilyInstance or Wall; for an assembly or group
        /// it recurses into the members and returns the first one that resolves, so nested groups
        /// and assemblies are followed to any depth. It returns null when nothing qualifies, for
        /// example an empty group or one with only other element kinds.
        /// </summary>
        private static Element GetRotationElement(Element element)
        {
            Element rotationElement = null;

            if (element is FamilyInstance familyInstance)
            {
                rotationElement = familyInstance;
            }
            else if(element is Wall wall)
            {
                rotationElement = wall;
            }
            else if (element is AssemblyInstance assemblyInstance)
            {
                foreach (var memberId in assemblyInstance.GetMemberIds())
                {
                    var memberElement = assemblyInstance.Document.GetElement(memberId);
                    var rotationMemberInstance = GetRotationElement(memberElement);
                    if (rotationMemberInstance != null)
                    {
                        rotationElement = rotationMemberInstance;
                        break;
                    }
                }
            }
            else if (element is Group group)
            {
                foreach (var memberId in group.GetMemberIds())
                {
                    var memberElement = group.Document.GetElement(memberId);
                    var rotationMemberInstance = GetRotationElement(memberElement);
                    if (rotationMemberInstance != null)
                    {
                        rotationElement = rotationMemberInstance;
                        break;
                    }
                }
            }

            return rotationElement;
        }

        /// <summary>
        /// Wraps any angle in radians into -π to π by rebuilding it from its sine and cosine with
        /// Atan2. Example: 3π/2 has sine -1 and cosine 0, so Atan2 returns -π/2; 2π returns a value
        /// within rounding of 0.
        /// </summary>
        public static double NormalizeAngle(double angle)
        {
            return Math.Atan2(Math.Sin(angle), Math.Cos(angle));
        }

        /// <summary>
        /// Get family instances by room or space number in the document and the given links.
        /// For each document, the space number is used when it holds more spaces than rooms, otherwise the room number.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="roomNumber"></param>
        /// <param name="links"></param>
        /// <returns></returns>
        public static IEnumerable<Element> ByRoomNumberInLinks(Document document, string roomNumber,
            IEnumerable<RevitLinkInstance> links)
        {
            // The host document comes first, followed by the documents of links whose
            // GetLinkDocument is not null, so links that are not loaded are left out.
            var documents = new List<Document> { document };
            documents.AddRange(links.Select(x => x.GetLinkDocument()).Where(x => x != null));
            var roomsAndSpaces = new List<Element>();
            foreach (var doc in documents)
            {
                var elementTypesToGet = new List<Type>();
                elementTypesToGet.Add(typeof(SpatialElement));
                var collector = ByClasses(doc, elementTypesToGet);
                // roomCount holds the number of Space objects and spaceCount the number of Room
                // objects; the test below sends a document to BySpaceNumber only when it has
                // strictly more Spaces than Rooms. Example: 12 spaces and 3 rooms gives
                // BySpaceNumber, while a tie, including a document with neither, uses
                // ByRoomNumber.
                var roomCount = collector.Count(x => x.GetType() == typeof(Space));
                var spaceCount = collector.Count(x => x.GetType() == typeof(Room));
                var spatialElements = new List<Element>();
                if (roomCount > spaceCount)
                {
                    // In this branch the roomNumber argument is matched against space numbers.
                    spatialElements = BySpaceNumber(doc, roomNumber).ToList();
                }
                else
                {
                    spatialElements = ByRoomNumber(doc, roomNumber).ToList();
                }
                roomsAndSpaces.AddRange(spatialElements);
            }

            var instances = new List<Element>();
            foreach (var roomElement in roomsAndSpaces)
            {
                // The spatial lookups can return elements other than family instances; only
                // FamilyInstance results are kept.
                if (roomElement is FamilyInstance familyInstance)
                {
                    instances.Add(roomElement);
                }
            }

            return instances;
        }

        /// <summary>
        /// Get elements by the category ids.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="categoryIds"></param>
        /// <returns></returns>
        public static IEnumerable<Element> ByCategoryIds(Document document, IEnumerable<ElementId> categoryIds)
        {
            // Element types are excluded, and ToList runs the query at once, so the returned list
            // is a snapshot that does not follow later model changes.
            var filterCategoryRule = new FilterCategoryRule(categoryIds.ToList());
            var instances = new FilteredElementCollector(document)
                .WhereElementIsNotElementType()
                .WherePasses(new ElementParameterFilter(filterCategoryRule));
            var elements = instances.ToList();
            return elements;
        }

        public static IEnumerable<Element> ByRoomNumber(Document document, string roomNumber)
        {
            // Delegates to ByBuiltInParameterString, so the match on the ROOM_NUMBER value ignores
            // case and any element carrying that parameter can be returned.
            var collector = ByBuiltInParameterString(document, BuiltInParameter.ROOM_NUMBER, roomNumber);

            return collector;
        }

        public static IEnumerable<Element> BySpaceNumber(Document document, string spaceNumber)
        {
            // Space is the MEP space Revit associates with each instance; instances with none are
            // skipped before Number is read, and the number comparison here is exact and
            // case-sensitive, unlike ByRoomNumber. The LINQ part is deferred, so the collector and
            // the sort by name run only when the result is enumerated.
            var instances = new FilteredElementCollector(document)
                .OfClass(typeof(FamilyInstance))
                .WhereElementIsNotElementType()
                .Cast<FamilyInstance>()
                .Where(x => x.Space != null)
                .Where(x => x.Space.Number == spaceNumber)
                .OrderBy(x => x.Name);
            return instances;
        }

        /// <summary>
        /// Get elements using BuiltInParameter string values.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="bip"></param>
        /// <param name="parameterValue"></param>
        /// <returns></returns>
        public static FilteredElementCollector ByBuiltInParameterString(Document document, BuiltInParameter bip,
            string parameterValue)
        {
            // new ElementId(bip) turns the built-in parameter into the id that
            // ParameterValueProvider reads from each element.
            var parameterId = new ElementId(bip);
            var provider = new ParameterValueProvider(parameterId);
            var equals = new FilterStringEquals();
            // The last argument, false, makes the string comparison case-insensitive, so "a101"
            // matches an element whose value is "A101".
            var rule = new FilterStringRule(provider, equals, parameterValue, false);
            var filter = new ElementParameterFilter(rule);
            var collector = new FilteredElementCollector(document).WherePasses(filter);
            return collector;
        }

        /// <summary>
        /// Get elements using BuiltInParameter values as element ids.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="bip"></param>
        /// <param name="parameterValue"></param>
        /// <returns></returns>
        public static FilteredElementCollector ByBuiltInParameterElementId(Document document, BuiltInParameter bip,
            ElementId parameterValue)
        {
            var parameterId = new ElementId(bip);
            var provider = new ParameterValueProvider(parameterId);
            // FilterNumericEquals inside a FilterElementIdRule compares the parameter's element-id
            // value for equality with parameterValue, for example a level parameter against a
            // level's id.
            var equals = new FilterNumericEquals();
            var rule = new FilterElementIdRule(provider, equals, parameterValue);
            var filter = new ElementParameterFilter(rule);
            var collector = new FilteredElementCollector(document).WherePasses(filter);
            return collector;
        }

        /// <summary>
        ///     Returns a list of link documents from the project.
        /// </summary>
        /// <param name="document"></param>
        /// <returns></returns>
        public static IEnumerable<Document> LinkedDocuments(Document document)
        {
            var elementTypesToGet = new List<Type>();
            elementTypesToGet.Add(typeof(RevitLinkInstance));
            var collector = ByClasses(document, elementTypesToGet);
            var modelInstances = collector.Cast<RevitLinkInstance>();
            var documents = new List<Document>();
            foreach (var instance in modelInstances)
            {
                Document linkedDocument;
                // Only link instances with a loaded document contribute; an instance whose
                // GetLinkDocument gives null is skipped.
                if ((linkedDocument = instance.GetLinkDocument()) != null)
                {
                    documents.Add(linkedDocument);
                }
            }

            return documents;
        }

        /// <summary>
        ///     Checks if document link exists in the project.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="name"></param>
        /// <returns></returns>
        public static bool DocumentLinkExists(Document document, string name)
        {
            var elementTypesToGet = new List<Type>();
            elementTypesToGet.Add(typeof(RevitLinkInstance));
            var collector = ByClasses(document, elementTypesToGet);
            var modelInstances = collector.Cast<RevitLinkInstance>();
            // Name.Contains is a case-sensitive substring test on the instance name, so a short
            // name can match several links, and any one match returns true.
            return modelInstances.Any(x => x.Name.Contains(name));
        }

        /// <summary>
        ///     Returns a list of instances based on what type of object is passed in - either a FamilySymbol or an AssemblyType
        /// </summary>
        /// <param name="document"></param>
        /// <param name="elementUniqueId"></param>
        /// <returns></returns>
        public static IEnumerable<Element> GetAllInstancesOfElement(Document document, string elementUniqueId)
        {
            // The string is treated as a UniqueId; an unknown id gives an empty list rather than
            // null.
            var presetElement = document.GetElement(elementUniqueId);
            if (presetElement == null)
            {
                return new List<Element>();
            }

            var elements = new List<Element>();
            FamilySymbol familySymbol;
            if ((familySymbol = presetElement as FamilySymbol) != null)
            {
                // FamilyInstanceFilter keeps the instances placed from this symbol; the results
                // are sorted by name and copied into a list.
                var instances = new FilteredElementCollector(document)
                    .WherePasses(new FamilyInstanceFilter(document, familySymbol.Id))
                    .OrderBy(e => e.Name)
                    .ToList();
                elements.AddRange(instances);
            }
            else if (presetElement is AssemblyType assemblyType)
            {
                // Assembly instances are matched by comparing AssemblyTypeName with the type's
                // Name as strings; a preset element of any other kind leaves the list empty.
                var instances = new FilteredElementCollector(document)
                    .WherePasses(new ElementClassFilter(typeof(AssemblyInstance)))
                    .Cast<AssemblyInstance>()
                    .Where(x => x.AssemblyTypeName == assemblyType.Name)
                    .OrderBy(e => e.Name)
                    .ToList();
                elements.AddRange(instances);
            }
            return elements;
        }

        /// <summary>
        ///     Returns a list of instances based on the list of FamilySymbols passed in - checks for one doc only
        /// </summary>
        /// <param name="document"></param>
        /// <param name="familySymbols"></param>
        /// <returns></returns>
        public static FilteredElementCollector GetInstancesOfSymbols(Document document,
            IEnumerable<FamilySymbol> familySymbols)
        {
            var filters = new List<ElementFilter>();
            foreach (var familySymbol in familySymbols)
            {
                // One FamilyInstanceFilter per symbol is OR-ed, so an instance passes if it was
                // placed from any of the given symbols.
                filters.Add(new FamilyInstanceFilter(document, familySymbol.Id));
            }
            var collector = new FilteredElementCollector(document)
                .WherePasses(new LogicalOrFilter(filters));
            return collector;
        }

        /// <summary>
        ///     Get document by string name from its current document including its links.
        /// </summary>
        /// <param name="currentDocument"></param>
        /// <param name="documentName"></param>
        /// <returns></returns>
        public static Document GetDocumentByName(Document currentDocument, string documentName)
        {
            // Matching is a case-insensitive substring test, so "arch" matches a title such as
            // "Tower_ARCH_Model"; the current document is tested first, so it wins over any link
            // with a matching title.
            if (currentDocument.Title.ToUpper().Contains(documentName.ToUpper())
                || currentDocument.Title.ToUpper() == documentName.ToUpper())
            {
                return currentDocument;
            }

            // Linked documents come first and the current document last; since the current one
            // already failed the test above, the loop returns the first loaded link whose title
            // contains the name, in LinkedDocuments order.
            var documents = new List<Document>(LinkedDocuments(currentDocument)) { currentDocument };

            foreach (var document in documents)
            {
                if (document.Title.ToUpper().Contains(documentName.ToUpper())
                    || document.Title.ToUpper() == documentName.ToUpper())
                {
                    return document;
                }
            }

            // Null when neither the current document nor any loaded link matches.
            return null;
        }

        /// <summary>
        ///     Get the just the document name excluding its path.
        /// </summary>
        /// <param name="document"></param>
        /// <returns></returns>
        public static string GetDocumentName(Document document)
        {
            // For a workshared model this yields the central file's name rather than the local
            // copy's.
            return Path.GetFileNameWithoutExtension(GetDocumentPath(document));
        }

        /// <summary>
        ///     Gets the full file path of a document - including central file path for worksharing documents.
        /// </summary>
        /// <param name="document"></param>
        /// <returns></returns>
        public static string GetDocumentPath(this Document document)
        {
            // Workshared documents report the central model path, converted from a ModelPath to
            // the path string a user would see; other documents return PathName directly.
            if (document.IsWorkshared)
            {
                var centralFilePath = document.GetWorksharingCentralModelPath();
                var centralFileName = ModelPathUtils.ConvertModelPathToUserVisiblePath(centralFilePath);
                return centralFileName;
            }
            return document.PathName;
        }

        /// <summary>
        /// Get an element from the current document or it's links via UniqueId
        /// </summary>
        /// <param name="document"></param>
        /// <param name="uniqueId"></param>
        /// <returns></returns>
        public static Element GetElementByUniqueId(Document document, string uniqueId)
        {
            // Links come before the host in this list, so when the same UniqueId resolves in a
            // link and in the host, the element from the first matching link is returned;
            // GetElement is called again on the chosen document to fetch it.
            var documents = new List<Document>(LinkedDocuments(document)) { document };
            var returnDoc = documents.FirstOrDefault(x => x.GetElement(uniqueId) != null);
            if (returnDoc != null)
            {
                return returnDoc.GetElement(uniqueId);
            }
            return null;
        }

        /// <summary>
        ///     Get link type from a document, load it and return its document.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="linkType"></param>
        /// <returns></returns>
        public static Document LoadLink(Document document, RevitLinkType linkType)
        {
            // Takes the first instance of this link type found by name, then returns the existing
            // document if the link is already loaded, returns null when the instance sits on a
            // closed workset of a workshared host, and otherwise reloads the type and reads the
            // document again.
            var linkedInstance = GetLinkTypeInstance(document, linkType);
            var loadedDocument = linkedInstance.GetLinkDocument();
            if (loadedDocument != null)
            {
                return loadedDocument;
            }

            if (document.IsWorkshared)
            {
                var worksetTable = document.GetWorksetTable();
                var linkWorkset = worksetTable.GetWorkset(linkedInstance.WorksetId);
                // A link on a closed workset gives null, and no reload is attempted.
                if (linkWorkset.IsOpen == false)
                {
                    return null;
                }
            }

            // The document is read from the instance again after Reload, because the value fetched
            // above was null; it can still be null if the link did not load.
            linkType?.Reload();
            return linkedInstance.GetLinkDocument();
        }

        /// <summary>
        ///     Get instance from a document which is of a specific link type.
        /// </summary>
        /// <param name="document"></param>
        /// <param name="linkType"></param>
        /// <returns></returns>
        public static RevitLinkInstance GetLinkTypeInstance(Document document, RevitLinkType linkType)
        {
            var elementTypesToGet = new List<Type>();
            elementTypesToGet.Add(typeof(RevitLinkInstance));
            var collector = ByClasses(document, elementTypesToGet);
            var modelInstances = collector.Cast<RevitLinkInstance>();
            // Returns the first link instance whose Name contains the type's Name as a
            // case-sensitive substring, or null when none does; LoadLink calls GetLinkDocument on
            // this result.
            return modelInstances.FirstOrDefault(x => x.Name.Contains(linkType.Name));
        }
    }
}
