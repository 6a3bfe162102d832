/*
 * Serializable minimal link instance that records whether the link is loaded.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_RevitLinkInstanceMinimal : CW_ElementMinimal
    {
        public bool IsLoaded { get; set; }
    }
}
