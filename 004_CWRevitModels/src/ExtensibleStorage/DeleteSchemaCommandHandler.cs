/*
 * Handles a schema deletion command by passing its SchemaGuid and ElementId, in that order, to the
 * injected extensible storage interactor's Delete method.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.ExtensibleStorage
{
    public class DeleteSchemaCommandHandler : ICommandHandler<DeleteSchemaCommand>
    {
        private readonly IExtensibleStorageRevitInteractor m_extensibleStorageRevitInteractor;


        public DeleteSchemaCommandHandler(
            IExtensibleStorageRevitInteractor extensibleStorageRevitInteractor)
        {
            m_extensibleStorageRevitInteractor = extensibleStorageRevitInteractor;
        }


        /// <summary>
        /// Nothing is returned or checked; any failure surfaces from the interactor's Delete call.
        /// </summary>
        public void Handle(DeleteSchemaCommand command)
        {
            m_extensibleStorageRevitInteractor.Delete(
                command.SchemaGuid,
                command.ElementId);
        }
    }
}
