/*
 * Serializable project information model with no members beyond those of CW_Element.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    public class CW_ProjectInfo : CW_Element
    {
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
