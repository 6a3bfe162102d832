/*
 * Declares async storage of objects on elements. Reads need a document title, element id and the
 * expected Type, and return an untyped object. Set and delete take no document title; schema
 * checks go by Guid.
 */
using System;
using System.Threading.Tasks;

namespace CW_Revit.Models.ExtensibleStorage
{
    public interface IExtensibleStorageService
    {
        Task<object> GetAsync(string documentTitle, string elementId, Type type);
        Task SetAsync(string elementId, object objectToSave);
        Task CreateAsync(string documentTitle, object objectToCreate);
        Task DeleteAsync(Guid schemaGuid, string elementId);
        Task<bool> SchemaExistsAsync(Guid schemaGuid);
    }
}
