/*
 * Supplies a Revit Document through a read-only property.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.UI;

namespace RevitInteractionLibrary
{
    public interface IConfiguration
    {
        Document Document { get; }
    }
}
