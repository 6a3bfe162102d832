/*
 * Returns the document's single ProjectInformation element, found by title and copied into a
 * CW_ProjectInfo by RvtToCwConverter.
 */
using Autodesk.Revit.DB;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class ProjectInfoRevitInteractor : RevitInteractorBase, IProjectInfoRevitInteractor
    {
        public CW_ProjectInfo Get(string documentTitle)
        {
            var document = GetDocument(documentTitle);
            ProjectInfo pinfo = document.ProjectInformation;
            CW_ProjectInfo info = RvtToCwConverter.SetProjectInfoData(new CW_ProjectInfo(), pinfo);
            return info;
        }
    }
}
