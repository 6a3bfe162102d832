/*
 * Handles the two list-returning level queries, one for light models and one for full models. Each
 * handler asks the injected level interactor for a sequence keyed by a document title and an id.
 * It then copies that sequence into a List, so the result matches the List type the query
 * declares.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace CW_Revit.Models.Levels
{
    /// <summary>
    /// The properties are declared unique id first, but the handler passes DocumentTitle first to
    /// the interactor.
    /// </summary>
    public class LevelQuery : IQuery<List<CW_Level>>
    {
        public string UniqueId { get; set; }
        public string DocumentTitle { get; set; }
    }

    public class LevelLightQueryHandler : IQueryHandler<LevelLightQuery, List<CW_LevelLight>>
    {
        private readonly ILevelRevitInteractor m_levelRevitInteractor;

        // @constructor
        public LevelLightQueryHandler(ILevelRevitInteractor levelRevitInteractor)
        {
            m_levelRevitInteractor = levelRevitInteractor;
        }

        public List<CW_LevelLight> Handle(LevelLightQuery query)
        {
            IEnumerable<CW_LevelLight> cwLevels = m_levelRevitInteractor.GetLight(query.DocumentTitle, query.Id);
            // The null-conditional turns a null sequence from the interactor into a null result
            // instead of an exception. A non-null sequence is enumerated here, so any deferred
            // work inside it runs within Handle.
            return cwLevels?.ToList();
        }
    }

    public class LevelQueryHandler : IQueryHandler<LevelQuery, List<CW_Level>>
    {
        private readonly ILevelRevitInteractor m_levelRevitInteractor;

        // @constructor
        public LevelQueryHandler(ILevelRevitInteractor levelRevitInteractor)
        {
            m_levelRevitInteractor = levelRevitInteractor;
        }

        public List<CW_Level> Handle(LevelQuery query)
        {
            IEnumerable<CW_Level> cwLevels = m_levelRevitInteractor.Get(query.DocumentTitle, query.UniqueId);
            // Same null handling as the light handler: null stays null, otherwise the sequence is
            // materialized into a new List.
            return cwLevels?.ToList();
        }
    }
}
