/*
 * Handles a schema creation command by passing only its DocumentTitle and ObjectToCreate to the
 * injected extensible storage interactor's Create method; VendorId and Documentation are not read
 * here.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.ExtensibleStorage
{
    public class CreateSchemaCommandHandler : ICommandHandler<CreateSchemaCommand>
    {
        private readonly IExtensibleStorageRevitInteractor m_extensibleStorageRevitInteractor;


        public CreateSchemaCommandHandler(
            IExtensibleStorageRevitInteractor extensibleStorageRevitInteractor)
        {
            m_extensibleStorageRevitInteractor = extensibleStorageRevitInteractor;
        }


        /// <summary>
        /// Returns nothing, so success or failure shows only through the interactor call.
        /// </summary>
        public void Handle(CreateSchemaCommand command)
        {
            m_extensibleStorageRevitInteractor.Create(
                command.DocumentTitle,
                command.ObjectToCreate);
        }
    }
}
