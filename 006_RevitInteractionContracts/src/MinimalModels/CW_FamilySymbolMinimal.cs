/*
 * Serializable minimal family symbol that adds the family name.
 */
using System;

namespace RevitInteractionContracts.MinimalModels
{
    [Serializable]
    public class CW_FamilySymbolMinimal : CW_ElementMinimal
    {
        public string FamilyName { get; set; }
    }
}
