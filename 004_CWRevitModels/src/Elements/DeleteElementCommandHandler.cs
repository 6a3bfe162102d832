using RevitInteractionContracts.Command;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// Deletes each requested element, one interactor call per request.
    /// </summary>
    public class DeleteElementCommandHandler : ICommandHandler<DeleteElementCommand>
    {
        private readonly IElementRevitInteractor m_elementRevitInteractor;

        public DeleteElementCommandHandler(IElementRevitInteractor elementRevitInteractor)
        {
            m_elementRevitInteractor = elementRevitInteractor;
        }

        public void Handle(DeleteElementCommand command)
        {
            foreach (var request in command.Requests)
            {
                m_elementRevitInteractor.Delete(request.ElementId);
            }
        }
    }
}
