/*
 * Reads, writes and deletes stored data attached to elements by forwarding to the injected storage
 * service. Integer element ids are converted to strings, and reads cast the untyped result to the
 * caller's type. Deletes by Type look up the CW_Entity attribute on that type and use its Guid as
 * the schema key, doing nothing when the attribute is absent; an empty element id is passed when
 * no element is given.
 */
using System;
using System.Threading.Tasks;
using CW_Revit.Models.ExtensibleStorage;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.Controllers;

namespace CW_API.Controllers
{
    public class ExtensibleStorageController : IExtensibleStorageController
    {
        /// <summary>
        /// Set once by the constructor and shared by every method.
        /// </summary>
        private readonly IExtensibleStorageService m_extensibleStorageService;

        public ExtensibleStorageController(IExtensibleStorageService extensibleStorageService)
        {
            m_extensibleStorageService = extensibleStorageService;
        }

        public async Task<T> Get<T>(string documentTitle, int elementId)
        {
            var type = typeof (T);
            // The service returns the stored object untyped; the cast to T throws if it is not
            // a T.
            var retval = await m_extensibleStorageService.GetAsync(documentTitle, elementId.ToString(), type);
            return (T) retval;
        }

        public async Task<T> Get<T>(string documentTitle, string elementUniqueId)
        {
            var type = typeof (T);
            // Same cast as the integer overload, keyed here by unique id.
            var retval = await m_extensibleStorageService.GetAsync(documentTitle, elementUniqueId, type);
            return (T) retval;
        }

        public async Task Set(int elementId, object objectToSave)
        {
            // Writes take no document title, so the element is located by its id alone; 7 is sent
            // as "7".
            await m_extensibleStorageService.SetAsync(elementId.ToString(), objectToSave);
        }

        public async Task Set(string elementUniqueId, object objectToSave)
        {
            await m_extensibleStorageService.SetAsync(elementUniqueId, objectToSave);
        }

        public async Task Create(string documentTitle, object objectToWrite)
        {
            await m_extensibleStorageService.CreateAsync(documentTitle, objectToWrite);
        }

        public async Task Delete(Guid schemaGuid)
        {
            // With no element given, an empty id is passed alongside the schema Guid.
            await m_extensibleStorageService.DeleteAsync(schemaGuid, string.Empty);
        }

        public async Task Delete(Type type)
        {
            // The schema Guid comes from the CW_Entity attribute on the type; without it the
            // method returns without calling the service.
            var custommAttribute = type.GetAttribute<CW_Entity>();

            if (custommAttribute != null)
            {
                await m_extensibleStorageService.DeleteAsync(custommAttribute.Guid, string.Empty);
            }
        }

        public async Task Delete(Type type, int elementId)
        {
            // Same lookup as above; the integer id is sent as its string form.
            var custommAttribute = type.GetAttribute<CW_Entity>();

            if (custommAttribute != null)
            {
                await m_extensibleStorageService.DeleteAsync(custommAttribute.Guid, elementId.ToString());
            }
        }

        public async Task Delete(Type type, string uniqueId)
        {
            var custommAttribute = type.GetAttribute<CW_Entity>();

            if (custommAttribute != null)
            {
                await m_extensibleStorageService.DeleteAsync(custommAttribute.Guid, uniqueId);
            }
        }

        public async Task<bool> SchemaExists(Guid schemaGuid)
        {
            return await m_extensibleStorageService.SchemaExistsAsync(schemaGuid);
        }

        public async Task Delete(Guid schemaGuid, string elementId)
        {
            await m_extensibleStorageService.DeleteAsync(schemaGuid, elementId);
        }

        public async Task Delete(Guid schemaGuid, int elementId)
        {
            // Integer overload of the Guid delete; the id is converted with ToString before
            // forwarding.
            await m_extensibleStorageService.DeleteAsync(schemaGuid, elementId.ToString());
        }
    }
}
