/*
 * Serializable light group that carries its group type id as a plain string.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_GroupLight : CW_ElementLight
    {
        public string GroupTypeId { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
