/*
 * Defines two single-element level lookups, one returning an integer level id and one returning a
 * light level model, plus the handler for the light lookup. The handler keeps only its injected
 * level interactor. It forwards the query's document title and unique id to that interactor
 * unchanged and returns whatever comes back, including null.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Levels
{
    /// <summary>
    /// The int result type is what ElementLevelIdQueryHandler declares as its output. Both strings
    /// pass through to the interactor untouched.
    /// </summary>
    public class ElementLevelIdQuery : IQuery<int>
    {
        public string DocumentTitle { get; set; }
        public string UniqueId { get; set; }
    }

    public class ElementLevelInCurrentDocumentLightQueryHandler : IQueryHandler<ElementLevelInCurrentDocumentLightQuery,
                                                                                RevitInteractionContracts.LightModels.CW_LevelLight>
    {
        private readonly ILevelRevitInteractor m_levelRevitInteractor;

        // @constructor
        public ElementLevelInCurrentDocumentLightQueryHandler(ILevelRevitInteractor levelRevitInteractor)
        {
            m_levelRevitInteractor = levelRevitInteractor;
        }

        /// <summary>
        /// Has no checks of its own, so null or empty strings reach
        /// GetElementLevelInCurrentDocumentLight as given.
        /// </summary>
        public RevitInteractionContracts.LightModels.CW_LevelLight Handle(ElementLevelInCurrentDocumentLightQuery query)
        {
            RevitInteractionContracts.LightModels.CW_LevelLight cwLevel = m_levelRevitInteractor
                                                                              .GetElementLevelInCurrentDocumentLight(query.DocumentTitle, query.UniqueId);
            return cwLevel;
        }
    }

    /// <summary>
    /// The CW_LevelLight result type pairs this request with the handler above and with
    /// GetElementLevelInCurrentDocumentLightAsync in LevelService.
    /// </summary>
    public class ElementLevelInCurrentDocumentLightQuery : IQuery<RevitInteractionContracts.LightModels.CW_LevelLight>
    {
        public string DocumentTitle { get; set; }
        public string UniqueId { get; set; }
    }
}
