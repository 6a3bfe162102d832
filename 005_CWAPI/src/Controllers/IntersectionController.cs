/*
 * Finds elements in the given documents and categories that intersect a shape: a box, a vertical
 * cylinder, a sphere or another element. Results are minimal element records. Every method awaits
 * the matching method of one injected service and passes its arguments through untouched, so
 * units, axis conventions and checks on sizes all belong to the service.
 */
using CW_Revit.Models.Intersection;
using RevitInteractionContracts.Controllers;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using System.Collections.Generic;
using System.Threading.Tasks;
using System.Windows.Media.Media3D;

namespace CW_API.Controllers
{
    public class IntersectionController : IIntersectionController
    {
        private readonly IIntersectionService m_intersectionService;

        public IntersectionController(IIntersectionService intersectionService)
        {
            m_intersectionService = intersectionService;
        }

        public async Task<IEnumerable<CW_ElementMinimal>> GetBoxIntersectingElementsMinimal(
            IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters,
            Point3D basePoint, double length, double width, double height, double boxRotation)
        {
            // The box is described by a base point, three extents and a rotation; boxRotation is
            // forwarded with no unit conversion, so callers must supply it in the unit the service
            // expects.
            return await m_intersectionService.GetBoxIntersectingElementsMinimal(documentTitles, categoryNames, filters,
                basePoint, length, width, height, boxRotation);
        }

        public async Task<IEnumerable<CW_ElementMinimal>> GetVerticalCylinderIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D basePoint, double radius, double height)
        {
            return await m_intersectionService.GetVerticalCylinderIntersectingElementsMinimalAsync(documentTitles, categoryNames, filters, basePoint, radius, height);
        }

        public async Task<IEnumerable<CW_ElementMinimal>> GetSphereIntersectingElementsMinimal(
            IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters,
            Point3D centerPoint, double radius)
        {
            return await m_intersectionService.GetSphereIntersectingElementsMinimalAsync(documentTitles, categoryNames, filters, centerPoint, radius);
        }
        /// <summary>
        /// The only variant that takes no geometry: the string id is passed on as given in place of
        /// a point and sizes.
        /// </summary>
        public async Task<IEnumerable<CW_ElementMinimal>> GetElementIntersectionFilter(IEnumerable<string> documentTitles,
            IEnumerable<string> categoryNames, IEnumerable<Filter> filters, string id)
        {
            return await m_intersectionService.GetElementIntersectionFilterAsync(documentTitles, categoryNames, filters, id);
        }
    }
}
