/*
 * Contract for spatial queries that return minimal models of elements meeting a shape across
 * several documents. Every method takes the document titles, category names and Filter conditions
 * that narrow the search. Three of them describe the shape with a Point3D from
 * System.Windows.Media.Media3D plus sizes (a vertical cylinder, a sphere, a rotated box). The
 * fourth takes the id of an element to intersect with instead.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using System.Windows.Media.Media3D;

namespace CW_Revit.Models.Intersection
{
    public interface IIntersectionService
    {
        Task<IEnumerable<CW_ElementMinimal>> GetVerticalCylinderIntersectingElementsMinimalAsync(
            IEnumerable<string> documentTitles,
            IEnumerable<string> categoryNames,
            IEnumerable<Filter> filters,
            Point3D basePoint,
            double radius,
            double height);

        Task<IEnumerable<CW_ElementMinimal>> GetSphereIntersectingElementsMinimalAsync(
            IEnumerable<string> documentTitles,
            IEnumerable<string> categoryNames,
            IEnumerable<Filter> filters,
            Point3D centerPoint,
            double radius);

        Task<IEnumerable<CW_ElementMinimal>> GetElementIntersectionFilterAsync(
            IEnumerable<string> documentTitles,
            IEnumerable<string> categoryNames,
            IEnumerable<Filter> filters,
            string id);

        /// <summary>
        /// Named without the Async suffix, yet it returns a Task like the other three, so callers
        /// still await it.
        /// </summary>
        Task<IEnumerable<CW_ElementMinimal>> GetBoxIntersectingElementsMinimal(IEnumerable<string> documentTitles,
            IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D basePoint, double length, double width,
            double height, double boxRotation);
    }
}
