using System;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;

namespace RevitInteractionContracts.Filtering
{
    /// <summary>
    /// Represents a filter that can be applied to revit elements.
    /// </summary>
    public interface IFilter
    {
        /// <summary>
        /// Gets or sets the document name service of this filter if any.
        /// </summary>
        string DocumentName { get; set; }

        /// <summary>
		/// Gets or sets the id of this filter.
        /// </summary>
        Guid Id { get; set; }

        /// <summary>
		/// Gets or sets the operator with which to combine this filter with the next surrounding filter.
        /// </summary>
        OperatorType Operator { get; set; }

        /// <summary>
		/// Gets or sets the method to use to compare values.
        /// </summary>
        CompareType CompareMethod { get; set; }

        /// <summary>
        /// Determines if this is a internal filter, i.e. for identifying family types.
        /// Internal filters do not take a value.
        /// </summary>
        bool IsInternal { get; set; }

        /// <summary>
        ///  Gets or sets the value for this filter.
        /// </summary>
        CW_Parameter CwParameter { get; set; }
     
        /// <summary>
        /// Gets or sets type of parameter in this filter.
        /// </summary>
        CW_ParameterType Type { get; set; }

        /// <summary>
        /// Creates a copy of this filter from the passed in filter.
        /// </summary>
        /// <param name="filter">Target filter;</param>
        void CreateCopyFrom(Filter filter);
    }
}
