/*
 * Serializable description of a model document: its title, its file path, and whether it is
 * workshared or linked. Elements refer to one through their Document property.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete

    [Serializable]
    public class CW_Document
    {
        public string Title { get; set; }
        public bool IsWorkshared { get; set; }
        public string Path { get; set; }
        public bool IsLinked { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
