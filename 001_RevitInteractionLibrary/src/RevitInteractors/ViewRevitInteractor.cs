/*
 * Reads plan views, sheets and other views of a Revit document into the contracts' view models. It
 * also switches or reports the active view and zooms the active view onto an element.
 * Document-scoped methods resolve the document by title through the base class, while
 * SetActiveView, GetActiveView, GetActiveViewLight and the zoom work on the active UIDocument.
 * Conversion goes through RvtToCwConverter, picking the most specific setter for the view's type.
 * ZoomToElement looks the element up in the titled document but zooms the open UIView that shows
 * the active view.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using Autodesk.Revit.UI;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class ViewRevitInteractor : RevitInteractorBase, IViewRevitInteractor
    {
        //получить план
        public IEnumerable<CW_ViewPlan> GetViewPlan(string documentTitle, string uniqueId)
        {
            //получаем документ
            var document = GetDocument(documentTitle);
            var viewPlans = new List<CW_ViewPlan>();
            // An empty id converts every ViewPlan the collector finds. Otherwise only the
            // unique-id form of GetElement is used, so numeric ElementId strings are not matched
            // here.
            if (string.IsNullOrEmpty(uniqueId))
            {
                //кэшируем коллектор
                var rvts = new FilteredElementCollector(document)
                    .WherePasses(new ElementClassFilter(typeof(ViewPlan))).OfType<ViewPlan>();
                //перебираем коллектор
                foreach (var rvt in rvts)
                {
                    //создаем модель
                    var viewPlan = RvtToCwConverter.SetViewPlanData(new CW_ViewPlan(), rvt);
                    viewPlans.Add(viewPlan);
                }
            }
            else
            {
                var rvt = document.GetElement(uniqueId) as ViewPlan;
                var viewPlan = RvtToCwConverter.SetViewPlanData(new CW_ViewPlan(), rvt);
                viewPlans.Add(viewPlan);
                document.GetElement(uniqueId);
            }

            return viewPlans;
        }
        //получить план "легкий"
        public IEnumerable<CW_ViewPlanLight> GetViewPlanLight(string documentTitle, string uniqueId)
        {
            var document = GetDocument(documentTitle);
            var viewPlans = new List<CW_ViewPlanLight>();
            //кэшируем
            if (string.IsNullOrEmpty(uniqueId))
            {
                var rvts = new FilteredElementCollector(document)
                    .WherePasses(new ElementClassFilter(typeof(ViewPlan))).OfType<ViewPlan>();
                foreach (var rvt in rvts)
                {
                    var viewPlan = RvtToCwConverter.SetViewPlanLightData(new CW_ViewPlanLight(), rvt);
                    viewPlans.Add(viewPlan);
                }
            }
            else
            {
                Element element;
                // Unlike GetViewPlan, a numeric string such as "311" is read as an ElementId and
                // anything else as a unique id.
                if (int.TryParse(uniqueId, out int id))
                {
                    element = document.GetElement(new ElementId(id));
                }
                else
                {
                    element = document.GetElement(uniqueId);
                }
                // An id that finds no element, or finds one that is not a ViewPlan, leaves the
                // list empty instead of failing.
                if (element is ViewPlan rvt)
                {
                    var viewPlan = RvtToCwConverter.SetViewPlanLightData(new CW_ViewPlanLight(), rvt);
                    viewPlans.Add(viewPlan);
                    document.GetElement(uniqueId);
                }
            }

            return viewPlans;
        }
        //установить, открыть определенный вид
        public void SetActiveView(string uniqueId)
        {
            //открываем внутри документа
            var uiDocument = GetUIDocument();
            //получили элемент
            var element = uiDocument.Document.GetElement(uniqueId);
            //найденный элемент == вид, открываем его
            if (element is View task) uiDocument.ActiveView = task;
        }
        //получить активный вид
        public CW_View GetActiveView()
        {
            var uiDocument = GetUIDocument();
            var view = uiDocument.ActiveView;
            CW_View cwView = null;
            // ViewPlan is tested before ViewSheet and the general View fallback, so each view gets
            // the richest model its type allows. All three models are assignable to the CW_View
            // result.
            if (view is ViewPlan plan)
                cwView = RvtToCwConverter.SetViewPlanData(new CW_ViewPlan(), plan);
            else if (view is ViewSheet sheet)
                cwView = RvtToCwConverter.SetViewSheetData(new CW_ViewSheet(), sheet);
            else
                cwView = RvtToCwConverter.SetViewData(new CW_View(), view);
            return cwView;
        }
        //получить "легкий" активный вид
        public CW_ViewLight GetActiveViewLight()
        {
            var uiDocument = GetUIDocument();
            var view = uiDocument.ActiveView;
            CW_ViewLight cwView = null;
            // Same order of type checks as GetActiveView, producing the light models.
            if (view is ViewPlan plan)
                cwView = RvtToCwConverter.SetViewPlanLightData(new CW_ViewPlanLight(), plan);
            else if (view is ViewSheet sheet)
                cwView = RvtToCwConverter.SetViewSheetLightData(new CW_ViewSheetLight(), sheet);
            else
                cwView = RvtToCwConverter.SetViewLightData(new CW_ViewLight(), view);
            return cwView;
        }

        //приблизить вид к элементу
        public void ZoomToElement(string documentTitle, string elementUniqueId, int zoomDistance)
        {
            //получим активный документ
            var uiDocument = GetUIDocument();
            //получим нужный документ
            var document = GetDocument(documentTitle);
            //получим нужный элемент
            var element = document.GetElement(elementUniqueId);
            //подготовим переменную
            UIView currentUIView = null;
            //кэшируем переменную
            var currentView = uiDocument.ActiveView;
            //получим открытые виды документа
            IList<UIView> uiViews = uiDocument.GetOpenUIViews();
            //ищем среди открытых видов активный вид
            foreach (var uiview in uiViews)
            {
                //если нашли
                if (uiview.ViewId.Equals(currentView.Id))
                {
                    //запоминаем найденный вид
                    currentUIView = uiview;
                    //прекращаем работу цикла, если значение найдено
                    break;
                }
            }

            // Shows a message and stops if the active view is not among the open UI views, or the
            // element is missing or has no point or curve location.
            if (currentUIView == null || element == null || !(element.Location is LocationPoint || element.Location is LocationCurve))
            {
                // WPF's MessageBox is modal, so this path waits until the user closes the message.
                System.Windows.MessageBox.Show("Cannot show element in active view");
                return;
            }

            //отдалим панораму на заданное расстояние
            var topRightCorner = new XYZ(zoomDistance, zoomDistance, 0);
            // A zoomDistance of 0 collapses both corners onto the element's point.
            var bottomLeftCorner = new XYZ(-zoomDistance, -zoomDistance, 0);
            // Point-based elements use their point; curve-based elements such as walls use the
            // midpoint of their location curve.
            var elementLocation = element.Location is LocationCurve locationCurve
                ? locationCurve.Curve.Evaluate(0.5, true)
                : ((LocationPoint)element.Location).Point;
            // Evaluate takes a normalized parameter, so 0.5 is halfway along the curve's parameter
            // range. Offsets are in Revit internal units (feet). Example: zoomDistance 10 and an
            // element at (5, 3, 0) give corners (15, 13, 0) and (-5, -7, 0), a 20 by 20 square in
            // the XY plane at the element's height.
            var topRightTranslation = Transform.CreateTranslation(topRightCorner);
            var bottomLeftTranslation = Transform.CreateTranslation(bottomLeftCorner);
            var outTopRightCorner = topRightTranslation.OfPoint(elementLocation);
            var outBottomLeftCorner = bottomLeftTranslation.OfPoint(elementLocation);
            // ZoomAndCenterRectangle belongs to UIView, not View, which is why the loop above has
            // to find the open UIView whose ViewId matches the active view.
            currentUIView.ZoomAndCenterRectangle(outTopRightCorner, outBottomLeftCorner);
        }
    }
}
