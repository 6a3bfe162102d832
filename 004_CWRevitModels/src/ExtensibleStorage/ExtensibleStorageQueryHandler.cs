/*
 * Answers an extensible storage query by calling the injected interactor's Get with the query's
 * document title, element id and Type, and returns that object result.
 */
using System;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.RevitInteractors;

namespace CW_Revit.Models.ExtensibleStorage
{
    public class ExtensibleStorageQueryHandler : IQueryHandler<ExtensibleStorageQuery, object>
    {
        private readonly IExtensibleStorageRevitInteractor m_extensibleStorageRevitInteractor;


        public ExtensibleStorageQueryHandler(
            IExtensibleStorageRevitInteractor extensibleStorageRevitInteractor)
        {
            m_extensibleStorageRevitInteractor = extensibleStorageRevitInteractor;
        }


        /// <summary>
        /// The result is returned as is, with no cast or null check, so callers convert the object
        /// and handle null themselves.
        /// </summary>
        public object Handle(ExtensibleStorageQuery query)
        {
            var result =
                m_extensibleStorageRevitInteractor.Get(
                    query.DocumentTitle,
                    query.ElementId,
                    query.Type);

            return result;
        }
    }
}
