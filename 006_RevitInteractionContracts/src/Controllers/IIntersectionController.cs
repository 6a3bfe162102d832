using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.MinimalModels;
using System.Collections.Generic;
using System.Threading.Tasks;
using System.Windows.Media.Media3D;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of IntersectionController.
    /// </summary>
    public interface IIntersectionController
    {
        Task<IEnumerable<CW_ElementMinimal>> GetBoxIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D basePoint, double length, double width, double height, double boxRotation);
        Task<IEnumerable<CW_ElementMinimal>> GetVerticalCylinderIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D basePoint, double radius, double height);
        Task<IEnumerable<CW_ElementMinimal>> GetSphereIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D centerPoint, double radius);
        Task<IEnumerable<CW_ElementMinimal>> GetElementIntersectionFilter(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, string id);
    }
}
