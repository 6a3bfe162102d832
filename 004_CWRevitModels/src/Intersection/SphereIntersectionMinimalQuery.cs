/*
 * Describes a spherical search by center point and radius, with document, category and filter
 * restrictions, answered with CW_ElementMinimal items.
 */
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Windows.Media.Media3D;

namespace CW_Revit.Models.Intersection
{
    public class SphereIntersectionMinimalQuery : IQuery<List<CW_ElementMinimal>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public IEnumerable<string> CategoryNames { get; set; }
        public IEnumerable<Filter> Filters { get; set; }
        public Point3D CenterPoint { get; set; }
        /// <summary>
        /// The radius is not range-checked here; a zero or negative value is passed on as given.
        /// </summary>
        public double Radius { get; set; }
    }
}
