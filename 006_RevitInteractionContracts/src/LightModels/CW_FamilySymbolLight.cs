/*
 * Serializable light family symbol that adds the family name.
 */
using System;

namespace RevitInteractionContracts.LightModels
{
    [Serializable]
    public class CW_FamilySymbolLight : CW_ElementLight
    {
        public string FamilyName { get; set; }
    }
}
