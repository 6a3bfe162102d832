/*
 * Exposes four intersection searches, by box, element, sphere and vertical cylinder, as awaitable
 * methods. Each copies its arguments into the matching query object, awaits the query executor and
 * returns the resulting list as IEnumerable, null included. Geometry values are not checked here,
 * so zero or negative sizes reach the interactor unchanged.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Query;
using System.Collections.Generic;
using System.Threading.Tasks;
using System.Windows.Media.Media3D;

namespace CW_Revit.Models.Intersection
{
    public class IntersectionService : IIntersectionService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;

        public IntersectionService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }
        /// <summary>
        /// The three sizes and the rotation travel to the interactor in this same order via
        /// BoxIntersectionQueryHandler, which fixes the argument positions.
        /// </summary>
        public async Task<IEnumerable<CW_ElementMinimal>> GetBoxIntersectingElementsMinimal(
            IEnumerable<string> documentTitles,
            IEnumerable<string> categoryNames, 
            IEnumerable<Filter> filters, 
            Point3D basePoint, 
            double length, 
            double width, 
            double height, 
            double boxRotation)
        {
            var result = await m_queryExecutor.HandleAsync(new BoxIntersectionQuery
            {
                DocumentTitles = documentTitles,
                CategoryNames = categoryNames,
                Filters = filters,
                BasePoint = basePoint,
                Length = length,
                Width = width,
                Height = height,
                BoxRotation = boxRotation
            });

            return result;
        }

        /// <summary>
        /// The id is passed on as a string, so no parsing happens here and its format is whatever
        /// the interactor accepts.
        /// </summary>
        public async Task<IEnumerable<CW_ElementMinimal>> GetElementIntersectionFilterAsync(
            IEnumerable<string> documentTitles, 
            IEnumerable<string> categoryNames, 
            IEnumerable<Filter> filters, 
            string id)
        {
            var result = await m_queryExecutor.HandleAsync(new ElementIntersectionQuery
            {
                DocumentTitles = documentTitles,
                CategoryNames = categoryNames,
                Filters = filters,
                Id = id
            });

            return result;
        }

        /// <summary>
        /// A sphere needs only a center and a radius; the query carries them by name, and
        /// SphereIntersectionMinimalQueryHandler passes the radius last.
        /// </summary>
        public async Task<IEnumerable<CW_ElementMinimal>> GetSphereIntersectingElementsMinimalAsync(
            IEnumerable<string> documentTitles, 
            IEnumerable<string> categoryNames, 
            IEnumerable<Filter> filters, 
            Point3D centerPoint, 
            double radius)
        {
            var result = await m_queryExecutor.HandleAsync(new SphereIntersectionMinimalQuery
            {
                DocumentTitles = documentTitles,
                CategoryNames = categoryNames,
                Filters = filters,
                CenterPoint = centerPoint,
                Radius = radius
            });

            return result;
        }

        /// <summary>
        /// Properties are set by name, so putting radius before height here does no harm;
        /// VerticalCylinderIntersectionMinimalQueryHandler sends height before radius to the
        /// interactor. Example: radius 2 and height 10 reach the interactor as 10, then 2.
        /// </summary>
        public async Task<IEnumerable<CW_ElementMinimal>> GetVerticalCylinderIntersectingElementsMinimalAsync(
            IEnumerable<string> documentTitles, 
            IEnumerable<string> categoryNames, 
            IEnumerable<Filter> filters, 
            Point3D basePoint, 
            double radius, 
            double height)
        {
            var result = await m_queryExecutor.HandleAsync(new VerticalCylinderIntersectionMinimalQuery
            {
                DocumentTitles = documentTitles,
                CategoryNames = categoryNames,
                Filters = filters,
                BasePoint = basePoint,
                Radius = radius,
                Height = height
            });

            return result;
        }
    }
}
