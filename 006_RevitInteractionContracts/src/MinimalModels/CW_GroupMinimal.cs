/*
 * Serializable minimal group that carries its group type id as a plain string.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_GroupMinimal : CW_ElementMinimal
    {
        public string GroupTypeId { get; set; }
    }
}
