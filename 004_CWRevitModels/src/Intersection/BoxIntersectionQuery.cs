/*
 * Describes a box-shaped search by base point, length, width, height and rotation, together with
 * document, category and filter restrictions, answered with CW_ElementMinimal items.
 */
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Windows.Media.Media3D;

namespace CW_Revit.Models.Intersection
{
    public class BoxIntersectionQuery : IQuery<List<CW_ElementMinimal>>
    {
        public IEnumerable<string> DocumentTitles { get; set; }
        public IEnumerable<string> CategoryNames { get; set; }
        public IEnumerable<Filter> Filters { get; set; }
        /// <summary>
        /// Point3D is a value type, so the point is copied into the query.
        /// </summary>
        public Point3D BasePoint { get; set; }
        public double Length { get; set; }
        public double Width { get; set; }
        public double Height { get; set; }
        public double BoxRotation { get; set; }
    }
}
