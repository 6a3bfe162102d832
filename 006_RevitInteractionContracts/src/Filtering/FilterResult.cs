/*
 * Result holder that pairs an operator and a parameter type with the list of CW_Element objects
 * found for them. It has no behavior of its own.
 */
using System.Collections.Generic;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.Filtering
{
#pragma warning disable CS0612 // Type or member is obsolete
    public class FilterResult
    {
        public OperatorType Operator { get; set; }
        public CW_ParameterType Type { get; set; }
        public List<CW_Element> ResultObjects { get; set; }
    }
#pragma warning restore CS0612 // Type or member is obsolete
}
