/*
 * Attribute that tags a class with an entity Guid, a vendor string and documentation text, all
 * fixed when the attribute is applied.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Attributes
{
#pragma warning disable CS0612 // Type or member is obsolete

    public class CW_Entity : Attribute
    {
        public Guid Guid { get; set; }

        public string VendorId { get; set; }

        public string Documentation { get; set; }

        public CW_Entity(string guid, string vendorId, string documentation)
        {
            // Guid.Parse throws FormatException when the string is not a valid Guid, so a
            // malformed value fails at the point where the attribute is read.
            Guid = Guid.Parse(guid);
            VendorId = vendorId;
            Documentation = documentation;
        }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
