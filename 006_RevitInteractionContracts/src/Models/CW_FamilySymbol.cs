/*
 * Serializable family symbol model that adds the family name to CW_Element.
 */
using System;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    public class CW_FamilySymbol : CW_Element
    {
        public string FamilyName { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
