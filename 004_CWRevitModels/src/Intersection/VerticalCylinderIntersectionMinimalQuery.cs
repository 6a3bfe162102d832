/*
 * Describes a vertical cylinder search by base point, radius and height, limited by documents,
 * categories and filters.
 */
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Windows.Media.Media3D;

namespace CW_Revit.Models.Intersection
{
    public class VerticalCylinderIntersectionMinimalQuery : IQuery<List<CW_ElementMinimal>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public IEnumerable<string> CategoryNames { get; set; }
        public IEnumerable<Filter> Filters { get; set; }
        public Point3D BasePoint { get; set; }
        /// <summary>
        /// Declared before Height, but the handler sends Height to the interactor first, so
        /// reordering these properties changes nothing.
        /// </summary>
        public double Radius { get; set; }
        public double Height { get; set; }
    }
}
