/*
 * Returns Revit link instances as CW_RevitLinkInstance models. When id is null or empty it returns
 * all of them; otherwise it returns a one-item list for the instance found by integer element id
 * or, if parsing fails, by unique id. Every model is filled by SetRevitLinkInstanceData.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class RevitLinkInstanceRevitInteractor : RevitInteractorBase, IRevitLinkInstanceRevitInteractor
    {
        public IEnumerable<CW_RevitLinkInstance> Get(string documentTitle, string id)
        {
            var document = GetDocument(documentTitle);
            if (string.IsNullOrEmpty(id))
            {
                // Despite the variable name, this collects RevitLinkInstance elements, one per
                // placed link, not link types.
                var revitLinkTypes =
                    new FilteredElementCollector(document)
                .WherePasses(new ElementClassFilter(typeof(RevitLinkInstance)))
                .Cast<RevitLinkInstance>();

                var result = new List<CW_RevitLinkInstance>();
                foreach (var type in revitLinkTypes)
                {
                    var newInstance = RvtToCwConverter.SetRevitLinkInstanceData(new CW_RevitLinkInstance(), type);
                    result.Add(newInstance);
                }
                return result;
            }
            int intId;
            // Numeric text is tried as an ElementId first, so a string like "123456" is never
            // looked up as a unique id.
            if (int.TryParse(id, out intId))
            {
                var elementId = new ElementId(intId);
                var instance = document.GetElement(elementId) as RevitLinkInstance;

                var result = RvtToCwConverter.SetRevitLinkInstanceData(new CW_RevitLinkInstance(), instance);

                return new List<CW_RevitLinkInstance> { result };
            }
            else
            {
                var instance = document.GetElement(id) as RevitLinkInstance;

                var result = RvtToCwConverter.SetRevitLinkInstanceData(new CW_RevitLinkInstance(), instance);
                return new List<CW_RevitLinkInstance> { result };
            }

        }
    }
}
