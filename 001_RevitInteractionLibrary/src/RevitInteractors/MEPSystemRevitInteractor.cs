using System.Collections.Generic;
using LightInject;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.Electrical;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionLibrary.Converters;

namespace RevitInteractionLibrary.RevitInteractors
{
	public class MEPSystemRevitInteractor : RevitInteractorBase, IMEPSystemRevitInteractor
	{
		#region Public methods

		/// <summary>
		/// Returns null when the element is not a FamilyInstance, but an empty list when it has no
		/// electrical systems, so callers can tell the two cases apart.
		/// </summary>
		public IEnumerable<CW_MEPSystemLight> GetElementSystemsLight(string documentTitle, string id)
		{
			Document document = GetDocument(documentTitle);
			Element element = GetElement(document, id);
			FamilyInstance familyInstance = element as FamilyInstance;
			if (familyInstance != null)
			{
				List<CW_MEPSystemLight> retVal = new List<CW_MEPSystemLight>();
				// MEPModel can be null for family instances that are not MEP, in which case an
				// empty list is returned.
				if (familyInstance.MEPModel == null)
				{
					return retVal;
				}
				ElectricalSystemSetIterator iter = familyInstance.MEPModel.ElectricalSystems.ForwardIterator();
				while (iter.MoveNext())
				{
					MEPSystem system = iter.Current as MEPSystem;
					if (system != null)
					{
						CW_MEPSystemLight cwSystem = RvtToCwConverter.ConvertMEPSystemDataLight(system);
						retVal.Add(cwSystem);
					}
				}
				return retVal;
			}
			return null;
		}

		/// <summary>
		/// Collects the owners of downstream connectors only along the system whose UniqueId equals
		/// systemId; an element or system that doesn't match gives an empty list.
		/// </summary>
		public IEnumerable<CW_ElementLight> GetDownstreamElements(string documentTitle, string id, string systemId)
		{
			Document document = GetDocument(documentTitle);
			Element element = GetElement(document, id);
			List<CW_ElementLight> retVal = new List<CW_ElementLight>();
			FamilyInstance familyInstance = element as FamilyInstance;
			if (familyInstance != null && familyInstance.MEPModel != null)
			{
				foreach (Connector connector in familyInstance.MEPModel.ConnectorManager.Connectors)
				{
					if (connector.IsConnected)
					{
						MEPSystem system = connector.MEPSystem;
						// The element may have several connected connectors in the same system;
						// each one walks the tree, so owners can be added more than once.
						if (system != null && system.UniqueId == systemId)
						{
							IEnumerable<Connector> downstreamConnectors = GetDownstreamConnectors(connector);
							// Null means the walk reached a connector with larger flow, and that
							// whole branch is dropped.
							if (downstreamConnectors != null)
							{
								foreach (Connector downConnector in downstreamConnectors)
								{
									CW_ElementLight lel = RvtToCwConverter.ConvertElementToCW_ElementLight(downConnector.Owner);
									if (lel != null)
									{
										retVal.Add(lel);
									}
								}
							}
						}
					}
				}
			}
			return retVal;
		}

		#endregion

		#region Private methods

		/// <summary>
		/// Recursive walk: follows a linked connector only when its flow is at most the current
		/// flow. Meeting a larger flow returns null, which tells every caller up the chain to
		/// discard the branch.
		/// </summary>
		private IEnumerable<Connector> GetDownstreamConnectors(Connector connector)
		{
			List<Connector> retVal = new List<Connector>();

			FamilyInstance familyInstance = connector.Owner as FamilyInstance;
			if (familyInstance != null)
			{
				foreach (Connector con in familyInstance.MEPModel.ConnectorManager.Connectors)
				{
					if (con.IsConnected)
					{
						MEPSystem system = con.MEPSystem;
						if (system != null && connector.MEPSystem != null && system.UniqueId == connector.MEPSystem.UniqueId)
						{
							// Each con in the loop follows its own link.
							Connector linkedConnector = con.GetMEPConnectorInfo().LinkedConnector;
							// The id checks stop the walk from going back: it takes the argument
							// connector as the one it came in by, and a link to that leads back too.
							if (linkedConnector != null && linkedConnector.Id != connector.Id && con.Id != connector.Id && linkedConnector.Flow <= connector.Flow)
							{
								IEnumerable<Connector> children = GetDownstreamConnectors(linkedConnector);

								if (children == null)
								{ // если low voltage встретился, то проходим мимо него и не берем ни его, ни его потомков.
									return null;
								}
								retVal.Add(linkedConnector);
								retVal.AddRange(children);
							}
							else if (linkedConnector != null && linkedConnector.Flow > connector.Flow)
							{ // если low voltage встретился, то проходим мимо него и не берем ни его, ни его потомков.
								return null;
							}
						}
					}
				}
			}
			return retVal;
		}
		#endregion
	}
}
