/*
 * Requests stored data by document title, element id and Type; the declared result is an untyped
 * object.
 */
using System;
using RevitInteractionContracts.Query;

namespace CW_Revit.Models.ExtensibleStorage
{
    public class ExtensibleStorageQuery : IQuery<object>
    {
        public string DocumentTitle { get; set; }
        public string ElementId { get; set; }
        public Type Type { get; set; }
    }
}
