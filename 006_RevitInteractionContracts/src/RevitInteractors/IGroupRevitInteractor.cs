/*
 * Contract for reading and placing groups: light reads by id, light or minimal reads by group type
 * id, a single placement with location, rotation, parameters and level id, and a batch placement
 * of requests.
 */
using RevitInteractionContracts.Response;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.MinimalModels;
using System.Collections.Generic;
using System.Windows.Media.Media3D;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IGroupRevitInteractor
    {
        IEnumerable<CW_GroupLight> GetLight(string documentTitle, string id);
        /// <summary>
        /// The group type id is a string and the level id an int, and no document title is passed.
        /// </summary>
        CW_GroupLight Post(string groupTypeId, Point3D location, double rotation, IEnumerable<CW_Parameter> parameters, int levelId);
        IEnumerable<CW_GroupLight> GetByGroupTypeLight(string documentTitle, string id);
        IEnumerable<CW_GroupMinimal> GetByGroupTypeMinimal(string documentTitle, string id);
        IEnumerable<CreateGroupResponse> Post(IEnumerable<CreateGroupRequest> requests);
    }
}
