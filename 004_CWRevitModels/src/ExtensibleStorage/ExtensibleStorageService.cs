/*
 * Offers async extensible storage operations, each building one command or query object from its
 * arguments and awaiting the matching executor. Writes go through the command executor as
 * CreateSchemaCommand, ExtensibleStorageCommand and DeleteSchemaCommand, and reads go through the
 * query executor as ExtensibleStorageQuery and SchemaExistsQuery. The two executors, set once in
 * the constructor, are the only state, so this class puts no order on its calls.
 * CreateSchemaCommandHandler, DeleteSchemaCommandHandler and ExtensibleStorageQueryHandler in this
 * module handle three of those types and forward to the extensible storage interactor.
 */
using System;
using System.Threading.Tasks;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.ExtensibleStorage
{
    public class ExtensibleStorageService : IExtensibleStorageService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;


        public ExtensibleStorageService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }


        /// <summary>
        /// Only DocumentTitle and ObjectToCreate are filled; the command's VendorId and
        /// Documentation keep their defaults.
        /// </summary>
        public async Task CreateAsync(
            string documentTitle,
            object objectToCreate)
        {
            await m_commandExecutor
                    .ExecuteAsync(
                        new CreateSchemaCommand
                        {
                            DocumentTitle = documentTitle,
                            ObjectToCreate = objectToCreate
                        });
        }

        public async Task<object> GetAsync(
            string documentTitle,
            string elementId,
            Type type)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new ExtensibleStorageQuery
                        {
                            DocumentTitle = documentTitle,
                            ElementId = elementId,
                            Type = type
                        });

            return result;
        }

        /// <summary>
        /// Unlike the other calls, this command carries no document title, only the element id and
        /// the object to save.
        /// </summary>
        public async Task SetAsync(
            string elementId,
            object objectToSave)
        {
            await m_commandExecutor
                    .ExecuteAsync(
                        new ExtensibleStorageCommand
                        {
                            ElementId = elementId,
                            ObjectToSave = objectToSave
                        });
        }

        public async Task DeleteAsync(Guid schemaGuid, string elementId)
        {
            await m_commandExecutor
                    .ExecuteAsync(
                        new DeleteSchemaCommand
                        {
                            SchemaGuid = schemaGuid,
                            ElementId = elementId
                        });
        }

        /// <summary>
        /// The bool comes straight from the query executor's result for SchemaExistsQuery.
        /// </summary>
        public async Task<bool> SchemaExistsAsync(Guid schemaGuid)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new SchemaExistsQuery
                        {
                            SchemaGuid = schemaGuid
                        });

            return result;
        }
    }
}
