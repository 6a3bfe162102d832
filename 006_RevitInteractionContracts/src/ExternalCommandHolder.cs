/*
 * Static, process-wide slot that holds a single external command object of any type.
 */
using System;

namespace RevitInteractionContracts
{
    public static class ExternalCommandHolder
    {
        public static Object ExternalCommand { get; set; }
    }
}
