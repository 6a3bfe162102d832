/*
 * Serializable minimal assembly type that adds nothing to CW_ElementMinimal.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_AssemblyTypeMinimal : CW_ElementMinimal
    {
    }
}
