using System;
using System.Threading.Tasks;
using RevitInteractionContracts.Attributes;

namespace RevitInteractionContracts.Controllers
{
    /// <summary>
    /// The public calls of ExtensibleStorageController.
    /// </summary>
    public interface IExtensibleStorageController
    {
        Task<T> Get<T>(string documentTitle, int elementId);
        Task<T> Get<T>(string documentTitle, string elementUniqueId);
        Task Set(int elementId, object objectToSave);
        Task Set(string elementUniqueId, object objectToSave);
        Task Create(string documentTitle, object objectToWrite);
        Task Delete(Guid schemaGuid);
        Task Delete(Type type);
        Task Delete(Type type, int elementId);
        Task Delete(Type type, string uniqueId);
        Task<bool> SchemaExists(Guid schemaGuid);
        Task Delete(Guid schemaGuid, string elementId);
        Task Delete(Guid schemaGuid, int elementId);
    }
}
