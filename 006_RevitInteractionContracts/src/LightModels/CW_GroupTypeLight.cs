/*
 * Serializable light group type with no members beyond those of CW_ElementLight.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_GroupTypeLight : CW_ElementLight
    {

    }
#pragma warning restore CS0612 // Type or member is obsolete
}
