/*
 * Defines the query for an element's room number and the handler that answers it. The handler
 * forwards the query's document title and element id to the spatial element interactor.
 */
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// ElementRoomNumberQuery handler
    /// </summary>
    public class ElementRoomNumberQueryHandler : IQueryHandler<ElementRoomNumberQuery, string>
    {
        private readonly RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor
            m_spatialElementRevitInteractor;

        public ElementRoomNumberQueryHandler(
            RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor spatialElementRevitInteractor)
        {
            m_spatialElementRevitInteractor = spatialElementRevitInteractor;
        }

        /// <summary>
        /// The interactor's string is returned unchanged, so a null or empty value reaches the
        /// caller as is. No lookup, conversion or fallback happens here.
        /// </summary>
        public string Handle(ElementRoomNumberQuery query)
        {
            var roomNumber =
                m_spatialElementRevitInteractor.GetElementRoomNumber(query.DocumentTitle, query.ElementId);
            return roomNumber;
        }
    }

    /// <summary>
    /// ElementRoomNumberQuery
    /// </summary>
    public class ElementRoomNumberQuery : IQuery<string>
    {
        /// <summary>
        /// Active document title.
        /// </summary>
        public string DocumentTitle { get; set; }

        /// <summary>
        /// Element id.
        /// </summary>
        public string ElementId { get; set; }
    }
}
