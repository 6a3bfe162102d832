/*
 * Returns assembly types from a document as light models. With a null or empty typeId it returns
 * all of them; otherwise it returns the single one found by integer element id or by unique id
 * string.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class AssemblyTypeRevitInteractor : RevitInteractorBase, IAssemblyTypeRevitInteractor
    {
        public IEnumerable<CW_AssemblyTypeLight> GetLight(string documentTitle, string typeId)
        {
            var document = GetDocument(documentTitle);
            var resultElements = new List<CW_AssemblyTypeLight>();

            if (string.IsNullOrEmpty(typeId))
            {
                var assemblyTypeCollector = new FilteredElementCollector(document).WherePasses(
                        new ElementClassFilter(typeof(AssemblyType))).Cast<AssemblyType>();

                // Each type is converted with RvtToCwConverter, and null conversions are left out.
                if (assemblyTypeCollector != null)
                {
                    foreach (var type in assemblyTypeCollector)
                    {
                        var newLight = RvtToCwConverter.SetAssemblyTypeLightData(
                                new CW_AssemblyTypeLight(), type);
                        if (newLight != null)
                        {
                            resultElements.Add(newLight);
                        }
                    }
                }
            }
            else
            {
                // Text that parses as an integer is never tried as a unique id, even when it names
                // no element.
                if (int.TryParse(typeId, out var id))
                {
                    var type = document.GetElement(new ElementId(id));
                    // A missing element, or one of another class, yields an empty list rather than
                    // an error.
                    if (type is AssemblyType at)
                    {
                        var newLight = RvtToCwConverter.SetAssemblyTypeLightData(
                                new CW_AssemblyTypeLight(), at);
                        if (newLight != null)
                        {
                            resultElements.Add(newLight);
                        }
                    }
                }
                else
                {
                    // Document.GetElement(string) looks the element up by its unique id.
                    var type = document.GetElement(typeId);
                    if (type is AssemblyType at)
                    {
                        var newLight = RvtToCwConverter.SetAssemblyTypeLightData(
                                new CW_AssemblyTypeLight(), at);
                        if (newLight != null)
                        {
                            resultElements.Add(newLight);
                        }
                    }
                }
            }

            // The list holds at most one entry when typeId was given.
            return resultElements;
        }
    }
}
