/*
 * Contract for reading, writing, creating and deleting extensible storage data, keyed by schema
 * Guid and element id.
 */
using System;

namespace RevitInteractionContracts.RevitInteractors
{
    public interface IExtensibleStorageRevitInteractor
    {
        /// <summary>
        /// The result is typed object, so callers cast it themselves.
        /// </summary>
        object Get(string documentTitle, string elementId, Type type);
        void Set(string elementId, object objectToSave);
        void Create(string documentTitle, object objectToCreate);
        void Delete(Guid schemaGuid);
        void Delete(Guid schemaGuid, string elementId);
        bool SchemaExists(Guid schemaGuid);
    }
}
