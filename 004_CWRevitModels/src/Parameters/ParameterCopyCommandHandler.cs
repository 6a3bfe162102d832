/*
 * Carries a batch of parameter copy requests as a command and hands the whole batch to the
 * parameter interactor in one call.
 */
using RevitInteractionContracts.Command;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;

namespace CW_Revit.Models.Parameters
{
    public class ParameterCopyCommand
    {
        /// <summary>
        /// Passed through untouched. A null or empty sequence reaches the interactor as given.
        /// </summary>
        public IEnumerable<CopyParameterRequest> Requests { get; set; }
    }

    public class ParameterCopyCommandHandler : ICommandHandler<ParameterCopyCommand>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public ParameterCopyCommandHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public void Handle(ParameterCopyCommand command)
        {
            // Returns nothing, so per-request outcomes are not reported back through this command.
            m_parameterRevitInteractor.ParameterCopy(command.Requests);
        }
    }
}
