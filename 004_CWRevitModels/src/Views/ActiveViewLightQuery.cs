/*
 * Declares two empty query types, one for the light model and one for the full model of the active
 * view; neither needs any input.
 */
using CW_Revit.Models.Documents;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.Views
{
    /// <summary>
    /// ActiveViewLightQuery
    /// </summary>
    public class ActiveViewLightQuery : IQuery<CW_ViewLight>
    {
    }

    public class ActiveViewQuery : IQuery<RevitInteractionContracts.Models.CW_View>
    {
    }
}
