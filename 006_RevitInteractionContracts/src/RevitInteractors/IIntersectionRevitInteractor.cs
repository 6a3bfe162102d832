/*
 * Contract for spatial queries returning minimal elements from several documents, narrowed by
 * category names and Filter lists. The query region is a vertical cylinder, a sphere, a box, or
 * another element given by id.
 */
using System.Collections.Generic;
using System.Windows.Media.Media3D;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IIntersectionRevitInteractor
    {
        IEnumerable<CW_ElementMinimal> GetVerticalCylinderIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D basePoint, double height, double radius);

        IEnumerable<CW_ElementMinimal> GetSphereIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D centerPoint, double radius);

        IEnumerable<CW_ElementMinimal> GetElementIntersectionFilter(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, string id);

        /// <summary>
        /// The box takes a base point, length, width and height plus a rotation; this signature
        /// does not fix the units or the rotation axis.
        /// </summary>
        IEnumerable<CW_ElementMinimal> GetBoxIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D basePoint, double length, double width, double height, double boxRotation);
    }
}
