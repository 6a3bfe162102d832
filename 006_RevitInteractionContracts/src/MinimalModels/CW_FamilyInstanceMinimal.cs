/*
 * Serializable minimal family instance that refers to its symbol by unique id.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_FamilyInstanceMinimal : CW_ElementMinimal
    {
        public string SymbolUniqueId { get; set; }
    }
}
