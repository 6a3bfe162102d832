/*
 * Retrieves a document's project information. The query carries only the document title, and the
 * handler returns whatever the project info interactor gives for it.
 */
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.ProjectInfo
{
    /// <summary>
    /// The document title is the only key, so one document maps to at most one CW_ProjectInfo.
    /// </summary>
    public class ProjectInfoQuery : IQuery<CW_ProjectInfo>
    {
        public string DocumentTitle { get; set; }
    }

    public class ProjectInfoQueryHandler : IQueryHandler<ProjectInfoQuery, CW_ProjectInfo>
    {
        private readonly IProjectInfoRevitInteractor m_projectInfoRevitInteractor;

        // @constructor
        public ProjectInfoQueryHandler(IProjectInfoRevitInteractor projectInfoRevitInteractor)
        {
            m_projectInfoRevitInteractor = projectInfoRevitInteractor;
        }

        public CW_ProjectInfo Handle(ProjectInfoQuery query)
        {
            // No null check, so a missing project info comes back as whatever the interactor
            // returns.
            CW_ProjectInfo result = m_projectInfoRevitInteractor.Get(query.DocumentTitle);
            return result;
        }
    }
}
