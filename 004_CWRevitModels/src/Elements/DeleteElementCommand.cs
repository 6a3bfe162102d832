using RevitInteractionContracts.Requests;
using System.Collections.Generic;

namespace CW_Revit.Models.Elements
{
    /// <summary>
    /// The elements to delete, one request each. No document title is carried: the interactor
    /// deletes from the active document.
    /// </summary>
    public class DeleteElementCommand
    {
        public IEnumerable<DeleteElementRequest> Requests { get; set; }
    }
}
