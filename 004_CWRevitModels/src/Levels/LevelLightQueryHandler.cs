/*
 * Declares the request for a document's light level models and the handler that resolves an
 * element's level id. The handler's only state is its injected interactor.
 */
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;

namespace CW_Revit.Models.Levels
{
    /// <summary>
    /// The Id property, not a unique id, is what LevelLightQueryHandler hands to GetLight.
    /// </summary>
    public class LevelLightQuery : IQuery<List<CW_LevelLight>>
    {
        public string DocumentTitle { get; set; }
        public string Id { get; set; }
    }

    public class ElementLevelIdQueryHandler : IQueryHandler<ElementLevelIdQuery, int>
    {
        private readonly ILevelRevitInteractor m_levelRevitInteractor;

        // @constructor
        public ElementLevelIdQueryHandler(ILevelRevitInteractor levelRevitInteractor)
        {
            m_levelRevitInteractor = levelRevitInteractor;
        }

        public int Handle(ElementLevelIdQuery query)
        {
            // Whatever int the interactor uses when an element has no level reaches the caller
            // unchanged.
            int levelId = m_levelRevitInteractor.GetElementLevelId(query.DocumentTitle, query.UniqueId);
            return levelId;
        }
    }
}
