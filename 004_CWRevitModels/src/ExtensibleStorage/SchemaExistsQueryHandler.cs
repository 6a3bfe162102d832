using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.ExtensibleStorage
{
    public class SchemaExistsQueryHandler : IQueryHandler<SchemaExistsQuery, bool>
    {
        private readonly IExtensibleStorageRevitInteractor m_extensibleStorageRevitInteractor;


        public SchemaExistsQueryHandler(
            IExtensibleStorageRevitInteractor extensibleStorageRevitInteractor)
        {
            m_extensibleStorageRevitInteractor = extensibleStorageRevitInteractor;
        }


        public bool Handle(SchemaExistsQuery query)
        {
            return m_extensibleStorageRevitInteractor.SchemaExists(query.SchemaGuid);
        }
    }
}
