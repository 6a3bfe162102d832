/*
 * Serializable minimal link type that adds nothing to CW_ElementMinimal.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_RevitLinkTypeMinimal : CW_ElementMinimal
    {
    }
}
