/*
 * Class that implements IConnector and holds no data of its own.
 */
using System;
using System.Runtime.CompilerServices;

namespace RevitInteractionContracts.Models
{
#pragma warning disable CS0612 // Type or member is obsolete
    public class CW_Connector : IConnector
    {
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
