/*
 * Exposes async reads of light family instances for a spatial element, each wrapping its arguments
 * in a query and awaiting the query executor. The two GetAsync overloads differ only in whether
 * family symbol ids are sent: the two-argument one builds FamilyInstanceSpatialElementQuery and
 * the three-argument one builds FamilyInstanceSpatialElementByFamilySymbolIdsQuery, whose handlers
 * here both call the same interactor Get.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.FamilyInstanceSpatialElements
{
    public class FamilyInstanceSpatialElementService : IFamilyInstanceSpatialElementService
    {
        private readonly ICommandExecutor m_commandExecutor;
        private readonly IQueryExecutor m_queryExecutor;


        public FamilyInstanceSpatialElementService(
            IQueryExecutor queryExecutor,
            ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }


        /// <summary>
        /// The handler's List is handed back typed as IEnumerable; a null from the handler is not
        /// replaced here.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetAsync(
            string documentTitle,
            string spatialUniqueId)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilyInstanceSpatialElementQuery
                        {
                            DocumentTitle = documentTitle,
                            SpatialUniqueId = spatialUniqueId
                        });

            return result;
        }

        /// <summary>
        /// The ids sequence is stored on the query unchanged, so a lazy sequence is not evaluated
        /// in this method.
        /// </summary>
        public async Task<IEnumerable<CW_FamilyInstanceLight>> GetAsync(
            string documentTitle,
            string spatialUniqueId,
            IEnumerable<int> familySymbolIds)
        {
            var result =
                await m_queryExecutor
                    .HandleAsync(
                        new FamilyInstanceSpatialElementByFamilySymbolIdsQuery
                        {
                            DocumentTitle = documentTitle,
                            FamilySymbolIds = familySymbolIds,
                            SpatialUniqueId = spatialUniqueId
                        });

            return result;
        }
    }
}
