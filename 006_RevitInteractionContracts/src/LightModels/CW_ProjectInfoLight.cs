/*
 * Serializable light project information element that adds nothing to CW_ElementLight.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_ProjectInfoLight : CW_ElementLight
    {
    }
}
