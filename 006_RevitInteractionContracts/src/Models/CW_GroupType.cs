/*
 * Serializable group type model with no members beyond those of CW_Element.
 */
using System;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_GroupType : CW_Element
    {
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
