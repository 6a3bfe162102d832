/*
 * Serializable link instance model that records whether the linked model is loaded.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_RevitLinkInstance : CW_Instance
    {
        public bool IsLoaded { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
