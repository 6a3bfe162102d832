/*
 * Turns Revit documents into CW_Document models, chosen by title. The title "CURRENT", in any
 * letter case, returns only the UI document's own document. Any other title searches the links
 * placed in the document GetDocument gives for that title and keeps each loaded link whose title
 * contains the text. It then appends the document GetDocument gives for an empty title, but only
 * when that document's title matches exactly. An empty title keeps every loaded link plus that
 * document.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using Autodesk.Revit.DB;

using RevitInteractionContracts.RevitInteractors;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.LightModels;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class DocumentRevitInteractor : RevitInteractorBase, IDocumentRevitInteractor
    {
        public IEnumerable<CW_Document> Get(string documentTitle)
        {
            var cwDocuments = new List<CW_Document>();
            if (documentTitle.ToUpper() == "CURRENT")
            {
                var cwActiveDoc = RvtToCwConverter.SetDocumentData(new CW_Document(), GetUIDocument().Document);
                cwDocuments.Add(cwActiveDoc);
                return cwDocuments;
            }
            var document = GetDocument(documentTitle);

            var activeDocument = RvtToCwConverter.SetDocumentData(new CW_Document(), GetDocument(string.Empty));

            var revitLinks =
                new FilteredElementCollector(document).WherePasses(new ElementClassFilter(typeof (RevitLinkInstance))).
                    Cast<RevitLinkInstance>();
            foreach (RevitLinkInstance link in revitLinks)
            {
                var linkDoc = link.GetLinkDocument();
                // Links whose model is not loaded have no link document and are skipped.
                if (linkDoc != null)
                {
                    if (string.IsNullOrEmpty(documentTitle))
                    {
                        var cwLinkDoc = RvtToCwConverter.SetDocumentData(new CW_Document(), linkDoc);
                        cwDocuments.Add(cwLinkDoc);
                    }
                    else
                    {
                        // Substring match that respects case: "Tower" matches "Tower-A" but not
                        // "tower-a".
                        if (linkDoc.Title.Contains(documentTitle))
                        {
                            var cwLinkDoc = RvtToCwConverter.SetDocumentData(new CW_Document(), linkDoc);
                            cwDocuments.Add(cwLinkDoc);
                        }
                    }
                }
            }

            if (documentTitle == activeDocument.Title || string.IsNullOrEmpty(documentTitle))
            {
                cwDocuments.Add(activeDocument);
            }

            return cwDocuments;
        }
    }
}
