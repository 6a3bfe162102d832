/*
 * Reads, moves and deletes Revit elements and returns them as CW_ model objects. Each method looks
 * up a document, finds elements by collector, integer element id or unique-id string, and hands
 * each Revit element to RvtToCwConverter to build the returned model. Get, GetLight,
 * GetElementById and GetRevitLinkTypes check the document for null and then return an empty list
 * or null. Delete and Move take no document title and wrap their model change in their own
 * Transaction. GetWorksharingStatus and GetElementLocation resolve their id strings through
 * GetElement(document, id).
 */
using RevitInteractionContracts.Response;
using System;
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class ElementRevitInteractor : RevitInteractorBase, IElementRevitInteractor
    {
        /// <summary>
        /// Gets all elements
        /// </summary>
        /// <param name="documentTitle"></param>
        public IEnumerable<CW_Element> Get(string documentTitle, string uniqueId)
        {
            // Stays empty and is returned as-is when no document matches the title or the unique
            // id finds nothing.
            var elements = new List<CW_Element>();
            Document document;
            if ((document = GetDocument(documentTitle)) != null)
            {
                var unwrappedElements = new List<Element>();
                if (string.IsNullOrEmpty(uniqueId))
                {
                    // With no id, instances and element types are gathered by two separate
                    // collectors, because one collector filtered both ways would return nothing;
                    // the list holds all instances first, then all types.
                    unwrappedElements = new FilteredElementCollector(document).WhereElementIsNotElementType().ToList();
                    var collector = new FilteredElementCollector(document).WhereElementIsElementType();
                    unwrappedElements.AddRange(collector);
                }
                else
                {
                    // Only a unique-id string is looked up here; a numeric id is not parsed as an
                    // ElementId as it is in GetLight.
                    var element = document.GetElement(uniqueId);
                    if (element != null) unwrappedElements.Add(element);
                }

                foreach (var unwrappedElement in unwrappedElements)
                {
                    // Elements the converter returns as null are left out, so the result can be
                    // shorter than the collected set.
                    var wrappedElement = RvtToCwConverter.ConvertElementToCW_Element(unwrappedElement);
                    if(wrappedElement != null) elements.Add(wrappedElement);
                }
                
            }
            return elements;
        }
        /// <summary>
        /// Gets all elements with light data
        /// </summary>
        /// <param name="documentTitle"></param>
        /// <returns></returns>
        public IEnumerable<CW_ElementLight> GetLight(string documentTitle, string uniqueId)
        {
            // Differs from Get only in the model built, CW_ElementLight through
            // ConvertElementToCW_ElementLight, and in how a single id is resolved.
            var elements = new List<CW_ElementLight>();
            Document document;
            if ((document = GetDocument(documentTitle)) != null)
            {
                var unwrappedElements = new List<Element>();
                if (string.IsNullOrEmpty(uniqueId))
                {
                    unwrappedElements = new FilteredElementCollector(document).WhereElementIsNotElementType().ToList();
                    var collector = new FilteredElementCollector(document).WhereElementIsElementType();
                    unwrappedElements.AddRange(collector);
                }
                else
                {
                    // A numeric id (the controllers' int overloads) is an element id; other text is a unique id.
                    var element = int.TryParse(uniqueId, out var intId) ? document.GetElement(new ElementId(intId)) : document.GetElement(uniqueId);
                    if (element != null) unwrappedElements.Add(element);
                }

                foreach (var unwrappedElement in unwrappedElements)
                {
                    var wrappedElement = RvtToCwConverter.ConvertElementToCW_ElementLight(unwrappedElement);
                    if(wrappedElement != null) elements.Add(wrappedElement);
                }

            }
            return elements;
        }

        /// <summary>
        /// Fills a fresh CW_Element with SetElementData rather than the Convert method Get uses;
        /// returns null when the document or the element is not found.
        /// </summary>
        public CW_Element GetElementById(int id, string documentTitle)
        {
            Document document;
            if ((document = GetDocument(documentTitle)) != null)
            {
                var element = document.GetElement(new ElementId(id));
                if (element != null)
                    return RvtToCwConverter.SetElementData(new CW_Element(), element);
            }
            return null;
        }

        /// <summary>
        /// Lists every RevitLinkType in the document as CW_RevitLinkType; an unknown title gives an
        /// empty list.
        /// </summary>
        public IList<CW_RevitLinkType> GetRevitLinkTypes(string documentTitle)
        {
            IList<CW_RevitLinkType> collector = new List<CW_RevitLinkType>();
            Document document;
            if ((document = GetDocument(documentTitle)) != null)
                foreach (var element in ElementCollector.ByClasses(document, new List<Type> {typeof (RevitLinkType)}))
                {
                    collector.Add(RvtToCwConverter.SetRevitLinkTypeData(new CW_RevitLinkType(), element as RevitLinkType));
                }
            return collector;
        }


        /// <summary>
        /// Takes an integer element id or a unique id; the deletion runs in one transaction named
        /// after that id.
        /// </summary>
        public void Delete(string id)
        {
            var document = GetDocument(string.Empty);
            using (var transaction = new Transaction(document, "Delete element \"" + id + "\""))
            {
                if (transaction.Start() == TransactionStatus.Started)
                {
                    int intId;
                    // Numeric text is tried as an ElementId first, so a string like "123456" is
                    // never looked up as a unique id; an empty id deletes nothing.
                    if (int.TryParse(id, out intId))
                    {
                        var elementId = new ElementId(intId);
                        document.Delete(elementId);
                    }
                    else if (!string.IsNullOrEmpty(id))
                    {
                        var element = document.GetElement(id);
                        document.Delete(element.Id);
                    }
                }
                transaction.Commit();
            }
        }

        /// <summary>
        /// Moves a point-based element to location.Point and turns it about a vertical axis to
        /// location.Rotation, returning its light data; returns null when the unique id finds
        /// nothing or the element has no LocationPoint, e.g. a wall, whose location is a curve.
        /// </summary>
        public CW_ElementLight Move(string uniqueId, CW_LocationPoint location)
        {
            var document = GetDocument(string.Empty);
            var unwrappedElement = document.GetElement(uniqueId);
            if (unwrappedElement != null)
            {
                var oldLocation = unwrappedElement.Location as LocationPoint;
                if (oldLocation == null) return null;
                var newLocation = new XYZ(location.Point.X, location.Point.Y, location.Point.Z);

            using (var transaction = new Transaction(document, "Move element \"" + unwrappedElement.Id.IntegerValue + "\""))
            {
                if (transaction.Start() == TransactionStatus.Started)
                {
                    // The move is the offset from the current point, e.g. current (1,2,0) and
                    // target (4,2,0) give a move of (3,0,0).
                    var difference = newLocation - oldLocation.Point;
                    ElementTransformUtils.MoveElement(document, unwrappedElement.Id, difference);

                    var elementRotation = ElementCollector.GetElementRotation(unwrappedElement);
                    // Rotation is relative: an element at 0.5 rad with a target of 2.0 rad is
                    // turned by 1.5 rad.
                    var finalRotation = location.Rotation - elementRotation;

                    // The vertical axis passes through the new point because the move is already
                    // applied, so the element turns in plan about its own insertion point.
                    var axis = Line.CreateBound(newLocation, newLocation.Add(XYZ.BasisZ));
                    // Rotate element by difference angle in radians
                    ElementTransformUtils.RotateElement(document, unwrappedElement.Id, axis, finalRotation);
                }
                transaction.Commit();
                }
                // The same Element object is read after the commit, so the returned model carries
                // the new position and rotation.
                return RvtToCwConverter.SetElementLightData(new CW_ElementLight(), unwrappedElement);
            }
            return null;
        }

        /// <summary>
        /// Finds elements intersecting the first top-level Solid in the given element's geometry;
        /// returns an empty list when there is none, e.g. when a family instance's solids sit
        /// inside a GeometryInstance.
        /// </summary>
        public IEnumerable<CW_ElementLight> GetIntersectingElements(string documentTitle, string instersectingUniqueId)
        {
            var document = GetDocument(documentTitle);
            var instersectingElement = document.GetElement(instersectingUniqueId);
            var filter = new ElementClassFilter(typeof(FamilyInstance));
            var geom = instersectingElement.get_Geometry(new Options());

            Solid solidOfInterest = null;
            foreach (GeometryObject gObj in geom)
            {
                solidOfInterest = gObj as Solid;
                if (null != solidOfInterest) break;
            }

            if (solidOfInterest == null) return new List<CW_ElementLight>();

            var intersectFilter = new ElementIntersectsSolidFilter(solidOfInterest);
            // Only the solid filter applies here, so elements of any category that pass it are
            // returned.
            var intersectCollector = new FilteredElementCollector(document).WherePasses(intersectFilter);
            List<CW_ElementLight> elements = new List<CW_ElementLight>();
            foreach (Element element in intersectCollector)
            {
                var cwel = RvtToCwConverter.ConvertElementToCW_ElementLight(element);
                if(cwel != null) elements.Add(cwel);
            }
            return elements;
        }


        /// <summary>
        /// Resolves the instance by integer id first, then by unique id, and returns its type
        /// element as light data; null when the instance is not found.
        /// </summary>
        public CW_ElementLight GetElementType(string documentTitle, string instanceId)
        {
            var document = GetDocument(documentTitle);
            Element instance = null;

            int intId;
            if (int.TryParse(instanceId, out intId))
            {
                var elementId = new ElementId(intId);
                instance = document.GetElement(elementId);
            }
            else if (!string.IsNullOrEmpty(instanceId))
            {
                instance = document.GetElement(instanceId);

            }

            if (instance != null)
            {
                var typeId = instance.GetTypeId();
                if (typeId != null)
                {
                    var element = document.GetElement(typeId);

                    var cw = RvtToCwConverter.ConvertElementToCW_ElementLight(element);
                    return cw;
                }
            }
            return null;
        }

        /// <summary>
        /// Checkout status and owner of each element found by element id or unique id; ids that find
        /// no element are left out.
        /// </summary>
        public IEnumerable<WorksharingStatusResponse> GetWorksharingStatus(string documentTitle, IEnumerable<string> elementIds)
        {
            var document = GetDocument(documentTitle);
            var statuses = new List<WorksharingStatusResponse>();
            // Ids are handled in order, and each response keeps the caller's id string, not the
            // resolved ElementId.
            foreach (var id in elementIds)
            {
                var element = GetElement(document, id);
                if (element == null) continue;
                // The owner comes back through the out parameter; the status is sent as its enum
                // name, e.g. OwnedByOtherUser.
                var status = WorksharingUtils.GetCheckoutStatus(document, element.Id, out string owner);
                statuses.Add(new WorksharingStatusResponse { ElementId = id, CheckoutStatus = status.ToString(), Owner = owner });
            }
            return statuses;
        }

        /// <summary>
        /// Gives a CW_LocationPoint with rotation for point-based elements, a CW_LocationCurve for
        /// curve-based ones, and null when the element is not found or has another kind of
        /// location.
        /// </summary>
        public CW_Location GetElementLocation(string documentTitle, string id)
        {
            var document = GetDocument(documentTitle);
            var element = GetElement(document, id);

            if (element?.Location is LocationPoint)
            {
                var loc = element.Location as LocationPoint;
                var pnt = RvtToCwConverter.SetLocationPointData(new CW_LocationPoint(), loc);
                // Rotation comes from the same ElementCollector call Move compares against, so a
                // value read here and sent back to Move gives a turn of zero.
                pnt.Rotation = ElementCollector.GetElementRotation(element);
                return pnt;
            }
            if (element?.Location is LocationCurve)
            {
                var loc = element.Location as LocationCurve;
                var crv = RvtToCwConverter.SetLocationCurveData(new CW_LocationCurve(), loc);
                return crv;
            }
            return null;
        }
    }
}
