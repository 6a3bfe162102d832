/*
 * Serializable minimal project information element that adds nothing to CW_ElementMinimal.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_ProjectInfoMinimal : CW_ElementMinimal
    {
    }
}
