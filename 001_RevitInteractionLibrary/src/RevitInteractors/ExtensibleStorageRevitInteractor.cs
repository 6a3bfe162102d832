/*
 * Reads, writes, creates and erases Revit extensible-storage data for objects whose type carries a
 * CW_Entity attribute, whose Guid names the schema. Element ids arrive as strings: a value that
 * parses as an int is used as a numeric ElementId, and anything else is used as a unique id. The
 * injected handler converts between an object and an Entity. This class finds the element and
 * schema and wraps each change in a Transaction, making the edit only when Start reports Started.
 */
using System;
using RevitInteractionContracts.Attributes;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionLibrary.ExtensibleStorage;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.ExtensibleStorage;

namespace RevitInteractionLibrary.RevitInteractors
{
	/// <inheritdoc />
	public class ExtensibleStorageRevitInteractor : RevitInteractorBase, IExtensibleStorageRevitInteractor
	{
		/// <summary>
		/// Handler that fills objects from entities (Read), fills entities from objects (Save) and
		/// builds schemas (Create); every read and write here goes through it.
		/// </summary>
		private readonly IExtensibleStorageHandler m_extensibleStorageHandler;

		/// <inheritdoc />
		public ExtensibleStorageRevitInteractor(IExtensibleStorageHandler extensibleStorageHandler)
		{
			m_extensibleStorageHandler = extensibleStorageHandler;
		}

		/// <inheritdoc />
		public object Get(string documentTitle, string elementId, Type type)
		{
			Document document = GetDocument(documentTitle);
			Element element = null;
			// "4512" becomes ElementId 4512, and a non-numeric string goes to GetElement(string)
			// as a unique id; null or empty returns null before any schema lookup.
			var idSuccess = int.TryParse(elementId, out int id);
			if (idSuccess)
			{
				element = document.GetElement(new ElementId(id));
			}
			else if (!string.IsNullOrEmpty(elementId))
			{
				element = document.GetElement(elementId);
			}
			else
			{
				return null;
			}

			//Get schema
			var cwEntityAttribute = type.GetAttribute<CW_Entity>();
			Schema schema = Schema.Lookup(cwEntityAttribute.Guid);
			if (element == null || schema == null)
			{
				return null;
			}

			//Get entity
			Entity entity = element.GetEntity(schema);

			// Only an entity stamped with this schema's GUID is read into a fresh instance of
			// type; any other result means no data for the schema, and null is returned.
			if (entity.SchemaGUID == schema.GUID)
			{
				//Read entity
				object co = Activator.CreateInstance(type);
				object objectRead = m_extensibleStorageHandler.Read(entity, co);

				return objectRead;
			}

            return null;
		}

		/// <inheritdoc />
		public void Set(string elementId, object objectToSave)
		{
			Document document = GetDocument("");
			Element element = null;
			var idSuccess = int.TryParse(elementId, out int id);
			if (idSuccess)
			{
				element = document.GetElement(new ElementId(id));
			}
			else
			{
				var tempElement = document.GetElement(elementId);
				if (tempElement != null)
				{
					element = tempElement;
				}
				else
				{
					//couldnt get element by either uniqueid or id
					return;
				}
			}
			if (element == null)
			{
				return;
			}

			//Get schema
			var cwEntityAttribute = objectToSave.GetType().GetAttribute<CW_Entity>();
			Schema schema = Schema.Lookup(cwEntityAttribute.Guid);

			//Get entity
			Entity entity = element.GetEntity(schema);

			// When the element holds no entity of this schema, a new one is built so Save has an
			// entity to fill; SetEntity then stores it in either case.
			if (entity.SchemaGUID != cwEntityAttribute.Guid)
			{
				//Create entity
				entity = new Entity(schema);
			}

			using (Transaction tx = new Transaction(document, $"Set extensible storage on element \"{element.Id.IntegerValue}\""))
			{
				var status = tx.Start();
				if (status == TransactionStatus.Started)
				{
					m_extensibleStorageHandler.Save(objectToSave, entity);
					element.SetEntity(entity);
				}
				tx.Commit();
			}
		}

		/// <inheritdoc />
		public void Create(string documentTitle, object objectToCreate)
		{
			Document document = GetDocument(documentTitle);
			using (Transaction tx = new Transaction(document, $"Create schema for type: {objectToCreate.GetType().Name}"))
			{
				var status = tx.Start();
				if (status == TransactionStatus.Started)
				{
					// Schema creation runs inside the transaction; the handler receives the
					// document and the object whose type describes the schema.
					m_extensibleStorageHandler.Create(document, objectToCreate);
				}
				tx.Commit();
			}
		}

        /// <inheritdoc />
		public void Delete(Guid schemaGuid)
		{
			Document document = GetDocument("");
			Schema schema = Schema.Lookup(schemaGuid);
			// Nothing is erased, and no transaction is opened, when no schema with this GUID is
			// found.
			if (schema != null && schema.GUID == schemaGuid)
			{
				using (Transaction tx = new Transaction(document, $"Delete schema {schema.SchemaName}"))
				{
					var status = tx.Start();
					if (status == TransactionStatus.Started)
					{
						Schema.EraseSchemaAndAllEntities(schema, true);
					}
					tx.Commit();
				}
			}
		}

		/// <inheritdoc />
		/// <summary>
		/// With no element id the schema and all its entities are erased (Delete(Guid)); otherwise
		/// only that element's entity of the schema is removed, in a transaction on the active document.
		/// </summary>
		public void Delete(Guid schemaGuid, string elementId)
		{
			if (string.IsNullOrEmpty(elementId))
			{
				Delete(schemaGuid);
				return;
			}

			Document document = GetDocument("");
			Element element = GetElement(document, elementId);
			Schema schema = Schema.Lookup(schemaGuid);
			if (element == null || schema == null)
			{
				// Without the element or the schema the call returns without opening a
				// transaction.
				return;
			}

			using (Transaction tx = new Transaction(document, $"Delete {schema.SchemaName} from element \"{element.Id.IntegerValue}\""))
			{
				if (tx.Start() == TransactionStatus.Started)
				{
					element.DeleteEntity(schema);
				}
				tx.Commit();
			}
		}

		public bool SchemaExists(Guid schemaGuid)
		{
			// Returns true at the first listed schema whose GUID matches; a null or empty list
			// gives false.
			var schemaList = Schema.ListSchemas();
			if (schemaList != null)
			{
                foreach (var schema in schemaList)
                {
                    if(schema.GUID == schemaGuid)
                    {
						return true;
                    }
                }
			}
			return false;
		}
	}
}
