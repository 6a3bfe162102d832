/*
 * Serializable minimal plan view with no members beyond those of CW_ViewMinimal.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_ViewPlanMinimal : CW_ViewMinimal
    {
    }
}
