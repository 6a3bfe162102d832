/*
 * Serializable light link instance that records whether the link is loaded.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_RevitLinkInstanceLight : CW_ElementLight
    {
        public bool IsLoaded { get; set; }
    }
}
