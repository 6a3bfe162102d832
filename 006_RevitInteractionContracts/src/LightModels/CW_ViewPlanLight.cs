/*
 * Serializable light plan view with no members beyond those of CW_ViewLight.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_ViewPlanLight : CW_ViewLight
    {

    }
}
