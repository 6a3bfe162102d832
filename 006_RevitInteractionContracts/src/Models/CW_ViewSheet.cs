/*
 * Serializable sheet view model with no members beyond those of CW_View.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    public class CW_ViewSheet : CW_View
    {
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
