/*
 * Turns the spatial elements of a document chosen by title into the contracts' light and minimal
 * models. It also exposes the parameters of one room or one space, and filters or reports elements
 * by space or room number. Each method first resolves the document through the base GetDocument,
 * so an empty or unmatched title means the active document. Conversion is delegated to
 * RvtToCwConverter, and numbers come from the element's GetElementSpaceNumber and
 * GetElementRoomNumber. Single-id lookups use the unique-id form of Document.GetElement, except
 * GetMinimal, which goes through the base GetElement and also accepts numeric ids.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.Architecture;
using Autodesk.Revit.DB.Mechanical;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class SpatialElementRevitInteractor : RevitInteractorBase, ISpatialElementRevitInteractor
    {
        //получение данных пространства
        public IEnumerable<CW_SpatialElementLight> Get(string documentTitle, string uniqueId)
        {
            var document = GetDocument(documentTitle);
            // With no id, the class filter on SpatialElement collects the document's spatial
            // elements in collector order.
            var rvts = new List<SpatialElement>();
            var cws = new List<CW_SpatialElementLight>();
            //если данные для  всех пространств
            if (string.IsNullOrEmpty(uniqueId))
                rvts = new FilteredElementCollector(document)
                        .WherePasses(new ElementClassFilter(typeof(SpatialElement))).Cast<SpatialElement>()
                        .ToList();
            //если дан id пространства
            else
            {
                // Only the unique-id form of GetElement is used here, so a numeric ElementId
                // string finds nothing. The as cast yields null for an element that is not
                // spatial.
                var rvt = document.GetElement(uniqueId) as SpatialElement;
                rvts.Add(rvt);
            }
            //проходимся по списку пространств и формируем модель
            foreach (var rvt in rvts)
            {
                var cw = RvtToCwConverter.SetSpatialElementLightData(new CW_SpatialElementLight(), rvt);
                cws.Add(cw);
            }

            return cws;
        }
        //получение параметров помещения
        public IEnumerable<CW_Parameter> GetRoomParameters(string documentTitle)
        {
            var document = GetDocument(documentTitle);
            // Parameters come from whichever Room the collector yields first, so a document with
            // no rooms gives an empty list. OfType<Room> drops the other spatial elements the
            // class filter passes.
            var room = new FilteredElementCollector(document)
                .WherePasses(new ElementClassFilter(typeof(SpatialElement))).OfType<Room>()
                .FirstOrDefault();
            var outParameters = new List<CW_Parameter>();
            if (room != null)
                foreach (Parameter param in room.Parameters)
                {
                    var outParameter = RvtToCwConverter.SetParameterData(new CW_Parameter(), param);

                    // The converter can return null for a parameter, and such parameters are left
                    // out rather than added as empty entries.
                    if (outParameter != null)
                    {
                        outParameters.Add(outParameter);
                    }
                }

            return outParameters;
        }
        //получение параметров зоны
        public IEnumerable<CW_Parameter> GetSpaceParameters(string documentTitle)
        {
            var document = GetDocument(documentTitle);
            // Same steps as GetRoomParameters, but for the first Mechanical Space; with no spaces
            // the list is empty.
            var space = new FilteredElementCollector(document)
                .WherePasses(new ElementClassFilter(typeof(SpatialElement))).OfType<Space>()
                .FirstOrDefault();
            var outParameters = new List<CW_Parameter>();
            if (space != null)
                foreach (Parameter param in space.Parameters)
                {
                    var outParameter = RvtToCwConverter.SetParameterData(new CW_Parameter(), param);

                    if (outParameter != null)
                    {
                        outParameters.Add(outParameter);
                    }
                }

            return outParameters;
        }
        //фильтрация элементов по номеру зоны
        public IEnumerable<string> FilterElementBySpaceNumber(string documentTitle, IEnumerable<string> elementIds,
            string number)
        {
            var document = GetDocument(documentTitle);
            var matchedElementIds = new List<string>();
            //первоначальный список элементов
            foreach (var elementId in elementIds)
            {
                // Ids are resolved by unique id only, and ids that find no element are skipped.
                // Matching is ordinal, case-sensitive string equality, so "101" does not match
                // "101 " or "101a". A repeated input id yields a repeated result.
                var element = document.GetElement(elementId);
                //нужный элемент
                if (element != null && element.GetElementSpaceNumber() == number)
                    matchedElementIds.Add(element.UniqueId);
            }
            return matchedElementIds;
        }
        //фильтрация элементов по номеру комнаты
        public IEnumerable<string> FilterElementByRoomNumber(string documentTitle, IEnumerable<string> elementIds, string number)
        {
            var document = GetDocument(documentTitle);
            var matchedElementIds = new List<string>();
            //первоначальный список элементов
            foreach (var elementId in elementIds)
            {
                // Same rules as the space filter, comparing the room number instead; results are
                // the matched elements' UniqueId in input order.
                var element = document.GetElement(elementId);
                //нужный элемент
                if (element != null && element.GetElementRoomNumber() == number)
                    matchedElementIds.Add(element.UniqueId);
            }
            return matchedElementIds;
        }
        //получение номера зоны
        public string GetElementSpaceNumber(string documentTitle, string elementId)
        {
            var document = GetDocument(documentTitle);
            var element = document.GetElement(elementId);
            // An id that finds no element gives string.Empty, not null.
            if (element != null) return element.GetElementSpaceNumber();
            return string.Empty;
        }
        //получение номера помещения
        public string GetElementRoomNumber(string documentTitle, string elementId)
        {
            var document = GetDocument(documentTitle);
            var element = document.GetElement(elementId);
            // Same as above: no element means string.Empty.
            if(element != null) return element.GetElementRoomNumber();
            return string.Empty;
        }

        public IEnumerable<CW_SpatialElementMinimal> GetMinimal(string documentTitle, string uniqueId)
        {
            var document = GetDocument(documentTitle);
            var minimalSpatials = new List<CW_SpatialElementMinimal>();
            //если не дан id
            if (string.IsNullOrEmpty(uniqueId))
            {
                //кэшируем фильтрованный коллектор
                var rvts = new FilteredElementCollector(document)
                    .WherePasses(new ElementClassFilter(typeof(SpatialElement))).OfType<SpatialElement>();
                //проходим по ним и формируем список легких моделей
                foreach (var rvt in rvts)
                {
                    var minimal =
                        RvtToCwConverter.SetSpatialElementMinimalData(new CW_SpatialElementMinimal(), rvt);
                    minimalSpatials.Add(minimal);
                }
            }
            //если дан id
            else
            {
                //получим нужный
                var element = GetElement(document, uniqueId);
                // An id that finds no element, or finds a non-spatial one, leaves the list empty
                // rather than holding a null.
                if (element is SpatialElement rvt)
                {
                    //формируем модель
                    var minimal =
                        RvtToCwConverter.SetSpatialElementMinimalData(new CW_SpatialElementMinimal(), rvt);
                    minimalSpatials.Add(minimal);
                }
            }

            return minimalSpatials;
        }
    }
}
