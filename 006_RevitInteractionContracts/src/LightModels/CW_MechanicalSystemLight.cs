/*
 * Serializable light mechanical system with no members beyond those of CW_MEPSystemLight.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_MechanicalSystemLight : CW_MEPSystemLight
    {
    }
}
