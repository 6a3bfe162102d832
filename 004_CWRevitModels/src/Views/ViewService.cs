/*
 * Exposes view reads and actions as async methods. Reads build a query object and await the query
 * executor with the result type that the query declares. Actions build a command object and await
 * the command executor. The active view calls take no arguments, while plan lookups and zooming
 * name a document by its title.
 */
using System.Collections.Generic;
using System.Threading.Tasks;
using RevitInteractionContracts.Command;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.Views
{
    public class ViewService : IViewService
    {
        /// <summary>
        /// CommandExecutor.
        /// </summary>
        private readonly ICommandExecutor m_commandExecutor;

        /// <summary>
        /// QueryExecutor.
        /// </summary>
        private readonly IQueryExecutor m_queryExecutor;

        /// <summary>
        /// Constructor.
        /// </summary>
        /// <param name="queryExecutor">QueryExecutor.</param>
        /// <param name="commandExecutor">CommandExecutor.</param>
        public ViewService(IQueryExecutor queryExecutor, ICommandExecutor commandExecutor)
        {
            m_queryExecutor = queryExecutor;
            m_commandExecutor = commandExecutor;
        }

        /// <summary>
        /// A new, empty ActiveViewQuery is created on each call, and the CW_View type argument
        /// matches the result type it declares.
        /// </summary>
        public async Task<CW_View> GetActiveViewAsync()
        {
            var result =
                await m_queryExecutor.HandleAsync<CW_View>(new ActiveViewQuery());

            return result;
        }

        public async Task<CW_ViewLight> GetActiveViewLightAsync()
        {
            var result =
                await m_queryExecutor.HandleAsync<CW_ViewLight>(new ActiveViewLightQuery());
            return result;
        }

        public async Task<IEnumerable<CW_ViewPlan>> GetViewPlanAsync(string documentTitle, string uniqueId)
        {
            // The List from the executor is returned as IEnumerable without copying.
            var result =
                await m_queryExecutor.HandleAsync<List<CW_ViewPlan>>( new ViewPlanQuery { DocumentTitle = documentTitle, UniqueId = uniqueId});
            return result;
        }

        public async Task<IEnumerable<CW_ViewPlanLight>> GetViewPlanLightAsync(string documentTitle, string uniqueId)
        {
            var result =
                await m_queryExecutor.HandleAsync<List<CW_ViewPlanLight>>(new ViewPlanLightQuery { DocumentTitle = documentTitle, UniqueId = uniqueId });
            return result;
        }

        public async Task SetActiveViewAsync(string uniqueId)
        {
            // Completes when the command executor's task completes. No result comes back, so a
            // caller learns of a failure only through an exception from that task.
            await m_commandExecutor.ExecuteAsync(new ActiveViewCommand() { UniqueId = uniqueId });
        }

        public async Task ZoomToElementAsync(string documentTitle, string elementUniqueId, int zoomDistance)
        {
           // zoomDistance is not range-checked here, so zero or negative values reach the handler
           // unchanged.
           await m_commandExecutor.ExecuteAsync(new ZoomToElementCommand
           {
               DocumentTitle = documentTitle,
               ElementUniqueId = elementUniqueId,
               ZoomDistance = zoomDistance
           });
        }
    }
}
