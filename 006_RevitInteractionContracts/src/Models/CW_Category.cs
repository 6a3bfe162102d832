/*
 * Serializable category record with an element id, a name and a category type. Elements refer to
 * it through their Category property.
 */
using System;
using System.Runtime.CompilerServices;
using RevitInteractionContracts.Enums;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    [Serializable]
    public class CW_Category
    {
        public CW_ElementId Id { get; set; }
        public string Name { get; set; }
        public CW_CategoryType CategoryType { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
