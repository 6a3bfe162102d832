/*
 * Gives interactors shared access to Revit through the command data held in ExternalCommandHolder.
 * Documents are resolved by title, falling back to the active document. Elements are looked up by
 * either kind of id.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.UI;
using RevitInteractionContracts;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class RevitInteractorBase
    {
        //инициализация Revit Api
        private ExternalCommandData Revit => ExternalCommandHolder.ExternalCommand as ExternalCommandData;

        public Document GetDocument(string documentTitle = "")
        {
            Document currentDocument = null;
            if (!string.IsNullOrEmpty(documentTitle)) currentDocument = ElementCollector.GetDocumentByName(Revit.Application.ActiveUIDocument.Document, documentTitle);
            if (currentDocument == null) currentDocument = Revit.Application.ActiveUIDocument.Document;
            return currentDocument;
        }

        public Element GetElement(Document document, string id)
        {
            Element element = null;
            // A numeric string such as "12345" is taken as an ElementId and any other non-empty
            // string as a unique id. Null or empty yields null.
            if (int.TryParse(id, out int elementId))
                element = document.GetElement(new ElementId(elementId));
            else if (!string.IsNullOrEmpty(id))
                element = document.GetElement(id);
            return element;
        }

        public UIDocument GetUIDocument()
        {
            var currentDocument = Revit.Application.ActiveUIDocument;
            return currentDocument;
        }

        public ExternalCommandData GetExternalCommandData()
        {
            return Revit;
        }



    }
}
