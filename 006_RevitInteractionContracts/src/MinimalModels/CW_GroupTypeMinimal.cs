/*
 * Serializable minimal group type with no members beyond those of CW_ElementMinimal.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_GroupTypeMinimal : CW_ElementMinimal
    {
    }
}
