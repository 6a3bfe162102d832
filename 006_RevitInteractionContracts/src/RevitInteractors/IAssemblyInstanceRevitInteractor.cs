/*
 * Contract for reading and placing assembly instances. Reads take a document title and a type id
 * string and come at three levels of detail, though GetByType and GetByTypeLight share the same
 * light return type. Placement has a single overload and a batch overload of requests paired with
 * responses.
 */
using RevitInteractionContracts.Response;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.MinimalModels;
using System.Collections.Generic;
using System.Windows.Media.Media3D;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.LightModels;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IAssemblyInstanceRevitInteractor
    {
        IEnumerable<CW_AssemblyInstanceLight> GetByType(string documentTitle, string typeId);
        /// <summary>
        /// Takes the type id as an int, unlike the string ids of the reads, and passes no document
        /// title.
        /// </summary>
        CW_AssemblyInstanceLight Post(int typeId, Point3D location, double rotation, IEnumerable<CW_Parameter> parameters);
        IEnumerable<CW_AssemblyInstanceLight> GetByTypeLight(string documentTitle, string typeId);
        IEnumerable<CW_AssemblyInstanceMinimal> GetByTypeMinimal(string documentTitle, string typeId);
        IEnumerable<CreateAssemblyInstanceResponse> Post(IEnumerable<CreateAssemblyInstanceRequest> requests);
    }
}
