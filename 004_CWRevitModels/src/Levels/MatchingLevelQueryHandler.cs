/*
 * Answers MatchingLevelQuery with a single CW_LevelLight from ILevelRevitInteractor.GetMatching,
 * keyed by document title and id.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Levels
{
    public class MatchingLevelQueryHandler : IQueryHandler<MatchingLevelQuery, CW_LevelLight>
    {
        private readonly ILevelRevitInteractor m_levelRevitInteractor;

        public MatchingLevelQueryHandler(
            ILevelRevitInteractor levelRevitInteractor)
        {
            m_levelRevitInteractor = levelRevitInteractor;
        }

        public CW_LevelLight Handle(MatchingLevelQuery query)
        {
            // The result is returned as is, with no list conversion; a null level reaches the
            // caller unchanged.
            var levels = m_levelRevitInteractor.GetMatching(query.DocumentTitle, query.Id);
            return levels;
        }
    }
}
