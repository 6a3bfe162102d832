/*
 * Serializable light link type that adds nothing to CW_ElementLight.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_RevitLinkTypeLight : CW_ElementLight
    {
    }
}
