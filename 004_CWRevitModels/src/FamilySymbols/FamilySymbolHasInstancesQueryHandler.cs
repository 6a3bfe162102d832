/*
 * Answers whether a family symbol has instances by passing the query's document title and symbol
 * id to the family symbol interactor and returning its bool.
 */
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.FamilySymbols
{
    public class FamilySymbolHasInstancesQueryHandler : IQueryHandler<FamilySymbolHasInstancesQuery, bool>
    {
        private readonly IFamilySymbolRevitInteractor m_familySymbolRevitInteractor;


        public FamilySymbolHasInstancesQueryHandler(
            IFamilySymbolRevitInteractor familySymbolRevitInteractor)
        {
            m_familySymbolRevitInteractor = familySymbolRevitInteractor;
        }


        /// <summary>
        /// A bool cannot be null, so unlike the list handlers there is no null-conditional or copy
        /// step.
        /// </summary>
        public bool Handle(FamilySymbolHasInstancesQuery query)
        {
            var result =
                m_familySymbolRevitInteractor.FamilySymbolHasInstances(
                    query.DocumentTitle,
                    query.SymbolId);

            return result;
        }
    }
}
