namespace RevitInteractionContracts.Enums
{
    /// <summary>
    /// Kind of filtering asked of the filter interactor. All, the default, applies the filters to
    /// every element found, as the overloads without a filter type do.
    /// </summary>
    public enum FilterType
    {
        All
    }
}
