using RevitInteractionContracts.Command;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.ExtensibleStorage
{
    public class ExtensibleStorageCommandHandler : ICommandHandler<ExtensibleStorageCommand>
    {
        private readonly IExtensibleStorageRevitInteractor m_extensibleStorageRevitInteractor;


        public ExtensibleStorageCommandHandler(
            IExtensibleStorageRevitInteractor extensibleStorageRevitInteractor)
        {
            m_extensibleStorageRevitInteractor = extensibleStorageRevitInteractor;
        }


        public void Handle(ExtensibleStorageCommand command)
        {
            m_extensibleStorageRevitInteractor.Set(
                command.ElementId,
                command.ObjectToSave);
        }
    }
}
