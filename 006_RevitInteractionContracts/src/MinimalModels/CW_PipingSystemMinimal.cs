/*
 * Serializable minimal piping system with no members beyond those of CW_MEPSystemMinimal.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_PipingSystemMinimal : CW_MEPSystemMinimal
    {
    }
}
