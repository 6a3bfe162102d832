/*
 * Serializable light piping system with no members beyond those of CW_MEPSystemLight.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_PipingSystemLight : CW_MEPSystemLight
    {
    }
}
