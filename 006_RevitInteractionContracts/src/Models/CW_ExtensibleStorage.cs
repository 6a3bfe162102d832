/*
 * Pairs an arbitrary object with a schema Guid. It has no behavior of its own.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    public class CW_ExtensibleStorage
    {
        public Object Object { get; set; }

        public Guid SchemaGuid { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
