/*
 * Pairs the query for an element's space number with its handler. The handler takes the document
 * title and element id from the query and asks the spatial element interactor for the number.
 */
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.SpatialElements
{
    /// <summary>
    /// ElementSpaceNumberQuery
    /// </summary>
    public class ElementSpaceNumberQuery : IQuery<string>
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

    /// <summary>
    /// ElementSpaceNumberQuery handler
    /// </summary>
    public class ElementSpaceNumberQueryHandler : IQueryHandler<ElementSpaceNumberQuery, string>
    {
        private readonly RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor
            m_spatialElementRevitInteractor;

        public ElementSpaceNumberQueryHandler(
            RevitInteractionContracts.RevitInteractors.ISpatialElementRevitInteractor spatialElementRevitInteractor)
        {
            m_spatialElementRevitInteractor = spatialElementRevitInteractor;
        }

        /// <summary>
        /// Nothing is checked or converted: the string from GetElementSpaceNumber, null included,
        /// goes straight back to the caller.
        /// </summary>
        public string Handle(ElementSpaceNumberQuery query)
        {
            var spaceNumber =
                m_spatialElementRevitInteractor.GetElementSpaceNumber(query.DocumentTitle, query.ElementId);
            return spaceNumber;
        }
    }
}
