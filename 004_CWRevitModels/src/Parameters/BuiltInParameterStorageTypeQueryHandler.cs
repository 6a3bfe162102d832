/*
 * Resolves the storage type of a built-in parameter. The query carries only the enum value, and
 * the handler passes it to the parameter interactor and returns the interactor's answer.
 */
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.Parameters
{
    /// <summary>
    /// Needs no document title, because the lookup is keyed by the built-in parameter alone.
    /// </summary>
    public class BuiltInParameterStorageTypeQuery : IQuery<CW_StorageType>
    {
        public CW_BuiltInParameter BuiltInParameter { get; set; }
    }

    public class BuiltInParameterStorageTypeQueryHandler : IQueryHandler<BuiltInParameterStorageTypeQuery, CW_StorageType>
    {
        private readonly IParameterRevitInteractor m_parameterRevitInteractor;

        // @constructor
        public BuiltInParameterStorageTypeQueryHandler(IParameterRevitInteractor parameterRevitInteractor)
        {
            m_parameterRevitInteractor = parameterRevitInteractor;
        }

        public CW_StorageType Handle(BuiltInParameterStorageTypeQuery query)
        {
            // Returns the interactor's CW_StorageType as is, with no default substituted.
            CW_StorageType storageType = m_parameterRevitInteractor.GetBuiltInParameterStorageType(query.BuiltInParameter);
            return storageType;
        }
    }
}
