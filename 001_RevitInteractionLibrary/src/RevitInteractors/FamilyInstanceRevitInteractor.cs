/*
 * Reads family instances from a Revit document into CW_FamilyInstance, CW_FamilyInstanceLight or
 * CW_FamilyInstanceMinimal models, and places new instances. A read takes every FamilyInstance,
 * takes one element by unique id, or collects instances of given family symbols through a
 * LogicalOrFilter built from one filter per symbol id. RvtToCwConverter turns each Revit element
 * into its model, at the level of detail set by the method called. Placement resolves a symbol and
 * a level, creates the instance inside a Transaction, optionally rotates it and converts the
 * result; the batch Post calls it once per request.
 */
using RevitInteractionContracts.Response;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.MinimalModels;
using Autodesk.Revit.DB;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Media.Media3D;

namespace RevitInteractionLibrary.RevitInteractors
{
	/// <inheritdoc />
    public class FamilyInstanceRevitInteractor : RevitInteractorBase, IFamilyInstanceRevitInteractor
	{
		/// <inheritdoc />
		public IEnumerable<CW_FamilyInstance> Get(string documentTitle, string uniqueId)
		{
			Document document = GetDocument(documentTitle);
			var familyInstances = new List<CW_FamilyInstance>();

			var elements = new List<Element>();
            // A null or empty uniqueId collects every FamilyInstance in the document; otherwise
            // the list holds just the one element fetched by unique id.
            if (string.IsNullOrEmpty(uniqueId))
            {
				elements = new FilteredElementCollector(document).
						   WherePasses(new ElementClassFilter(typeof(FamilyInstance))).ToList();
            }
            else
            {
				//if uniqueId is provided, search just for that instance
				Element element = document.GetElement(uniqueId);
				elements.Add(element);
			}

			foreach (FamilyInstance familyInstance in elements)
			{
				// Each element gets its own new CW_FamilyInstance filled by the converter, and the
				// result keeps the collector's order.
				CW_FamilyInstance cw_FamilyInstance = RvtToCwConverter.SetFamilyInstanceData(new CW_FamilyInstance(), familyInstance);
				familyInstances.Add(cw_FamilyInstance);
			}

			return familyInstances;
		}

		/// <inheritdoc />
		public IEnumerable<CW_FamilyInstance> GetBySymbolId(string documentTitle, IEnumerable<string> symbolIds)
		{
			Document document = GetDocument(documentTitle);
			var familyInstances = new List<CW_FamilyInstance>();
			
			// A null or empty symbolIds returns an empty list without querying the document.
			if(symbolIds != null && symbolIds.Count() > 0)
			{
				//id is just Id of new instances
				var elementFilters = new List<ElementFilter>();

				// The first id alone decides how all ids are read. If it parses as an int, every
				// id is treated as a numeric ElementId, and int.Parse throws FormatException on
				// any that does not parse. Otherwise every id is looked up as a unique id. For
				// ["301", "302"], two filters are built from ElementIds 301 and 302.
				var ifInt = int.TryParse(symbolIds.First(), out int id);

				if (ifInt)
				{
					//if not new instances
					//symbolIds can be unique id OR new instances id
					foreach (var symbolId in symbolIds)
					{
						int iLong = int.Parse(symbolId);
						ElementId elementId = new ElementId(iLong);

						FamilySymbolFilter familySymbolFilter = new FamilySymbolFilter(elementId);
						elementFilters.Add(familySymbolFilter);
					}
				}
				else
				{
					//if new instances
					foreach (var symbolId in symbolIds)
					{
						var element = document.GetElement(symbolId);

						FamilySymbolFilter familySymbolFilter = new FamilySymbolFilter(element.Id);
						elementFilters.Add(familySymbolFilter);
					}
				}

				// The per-id filters are OR-combined so an element matching any one of them
				// passes, then AND-ed with the FamilyInstance class filter before collecting.
				LogicalOrFilter logicalOrFilter = new LogicalOrFilter(elementFilters);

				ElementClassFilter categoryFilter = new ElementClassFilter(typeof(FamilyInstance));
				LogicalAndFilter logicalAndFilter = new LogicalAndFilter(logicalOrFilter, categoryFilter);

				var familyInstanceWithSymbol = new FilteredElementCollector(document).
						   WherePasses(logicalAndFilter).Cast<FamilyInstance>();

				foreach (FamilyInstance familyInstance in familyInstanceWithSymbol)
				{
					CW_FamilyInstance cw_FamilyInstance = RvtToCwConverter.SetFamilyInstanceData(new CW_FamilyInstance(), familyInstance);
					familyInstances.Add(cw_FamilyInstance);
				}
			}

			return familyInstances;
		}

		/// <inheritdoc />
		public IEnumerable<CW_FamilyInstanceLight> GetBySymbolIdLight(string documentTitle, IEnumerable<string> symbolIds)
		{
			Document document = GetDocument(documentTitle);
			var familyInstances = new List<CW_FamilyInstanceLight>();

			if (symbolIds != null && symbolIds.Count() > 0)
			{
				//id is just Id of new instances
				var elementFilters = new List<ElementFilter>();

				// The same first-id rule applies as in GetBySymbolId. Numeric ids become
				// FamilySymbolFilters, while unique ids are resolved to their element and wrapped
				// in a FamilyInstanceFilter.
				var ifInt = int.TryParse(symbolIds.First(), out int id);

				if (ifInt)
				{
					//if not new instances
					//symbolIds can be unique id OR new instances id
					foreach (var symbolId in symbolIds)
					{
						int iLong = int.Parse(symbolId);
						ElementId elementId = new ElementId(iLong);

						FamilySymbolFilter familySymbolFilter = new FamilySymbolFilter(elementId);
						elementFilters.Add(familySymbolFilter);
					}
				}
				else
				{
					//if new instances
					foreach (var symbolId in symbolIds)
					{
						var element = document.GetElement(symbolId);

						FamilyInstanceFilter familyInstanceFilter = new FamilyInstanceFilter(document, element.Id);
						elementFilters.Add(familyInstanceFilter);
					}
				}
				
				LogicalOrFilter logicalOrFilter = new LogicalOrFilter(elementFilters);

				// Only the OR filter is applied here, with no FamilyInstance class filter, and
				// every match is cast to FamilyInstance.
				var familyInstanceWithSymbol = new FilteredElementCollector(document).
						   WherePasses(logicalOrFilter).Cast<FamilyInstance>();

				foreach (FamilyInstance familyInstance in familyInstanceWithSymbol)
				{
					var cw_FamilyInstance = RvtToCwConverter.SetFamilyInstanceLightData(new CW_FamilyInstanceLight(), familyInstance);
					familyInstances.Add(cw_FamilyInstance);
				}
			}

			return familyInstances;
		}

		/// <inheritdoc />
		public IEnumerable<CW_FamilyInstanceLight> GetLight(string documentTitle, string uniqueId)
		{
			Document document = GetDocument(documentTitle);
			var familyInstances = new List<CW_FamilyInstanceLight>();

			var elements = new List<Element>();
			if (string.IsNullOrEmpty(uniqueId))
			{
				//if uniqueId is not provided, find all elements
				elements = new FilteredElementCollector(document).
						   WherePasses(new ElementClassFilter(typeof(FamilyInstance))).ToList();
			}
			else
			{
				//if uniqueId is provided, search just for that instance
				Element element = document.GetElement(uniqueId);
				elements.Add(element);
			}

			foreach (FamilyInstance familyInstance in elements)
			{
				// One light model per element, built by SetFamilyInstanceLightData in the
				// collector's order.
				var cw_FamilyInstance = RvtToCwConverter.SetFamilyInstanceLightData(new CW_FamilyInstanceLight(), familyInstance);
				familyInstances.Add(cw_FamilyInstance);
			}

			return familyInstances;
		}

		/// <inheritdoc />
		public CW_FamilyInstanceLight Post(string symbolId, Point3D location, double rotation, IEnumerable<CW_Parameter> parameters, int levelId)
		{
			Document document = GetDocument(string.Empty);

			ElementId id = new ElementId(levelId);
			// A level id that does not resolve to a Level falls back to the level
			// ElementCollector.GetLevelByElevation finds for the point's Z.
			Level level = document.GetElement(id) as Level ?? ElementCollector.GetLevelByElevation(document, location.Z);

			XYZ xyzPoint = new XYZ(location.X, location.Y, location.Z);
			// The point is shifted down by the level's ProjectElevation before placement, and X
			// and Y pass unchanged. With location Z 13 and ProjectElevation 10, NewFamilyInstance
			// receives Z 3.
			XYZ elevation = new XYZ(0, 0, -level.ProjectElevation);
			XYZ sum = xyzPoint.Add(elevation);

			FamilySymbol familySymbol;
			var idSuccess = int.TryParse(symbolId, out int symId);
			// The symbol id follows the same numeric-or-unique-id rule as elsewhere; an empty
			// symbolId returns null before any transaction.
			if (idSuccess)
			{
				ElementId symbolIdT = new ElementId(symId);
				familySymbol = document.GetElement(symbolIdT) as FamilySymbol;
			}
			else if (!string.IsNullOrEmpty(symbolId))
			{
				familySymbol = document.GetElement(symbolId) as FamilySymbol;
			}
			else
            {
				//couldnt get symbol by either uniqueid or id
				return null;
            }
			
			FamilyInstance createdInstance = null;

			using (Transaction tx = new Transaction(document, $"Create new instance of type \"{familySymbol.Name}\""))
			{
				var status = tx.Start();
				if (status == TransactionStatus.Started)
				{
					// An inactive symbol is activated inside the same transaction, before
					// NewFamilyInstance uses it.
					if (!familySymbol.IsActive)
					{
						familySymbol.Activate();
					}

					createdInstance = document.Create.NewFamilyInstance(sum, familySymbol, level, Autodesk.Revit.DB.Structure.StructuralType.NonStructural);
					// Rotation is in radians, as RotateElement takes it, about a vertical axis
					// through the unshifted location; zero skips the rotation.
					if (rotation != 0)
					{
						Line axis = Line.CreateBound(xyzPoint, xyzPoint.Add(XYZ.BasisZ));
						ElementTransformUtils.RotateElement(document, createdInstance.Id, axis, rotation);
					}
				}

				tx.Commit();
			}

			// createdInstance stays null when the transaction did not start, and null is then
			// returned.
			if (createdInstance != null)
			{
				return RvtToCwConverter.SetFamilyInstanceLightData(new CW_FamilyInstanceLight(), createdInstance);
			}
			return null;
		}

		/// <inheritdoc />
		public IEnumerable<CW_FamilyInstanceMinimal> GetBySymbolIdMinimal(string documentTitle, IEnumerable<string> symbolIds)
		{
			Document document = GetDocument(documentTitle);
			var familyInstances = new List<CW_FamilyInstanceMinimal>();

			if (symbolIds != null && symbolIds.Count() > 0)
			{
				// Ids are read as in GetBySymbolIdLight: all numeric ids of symbols, or all unique ids.
				var elementFilters = new List<ElementFilter>();
				if (int.TryParse(symbolIds.First(), out _))
				{
					foreach (var symbolId in symbolIds)
					{
						elementFilters.Add(new FamilySymbolFilter(new ElementId(int.Parse(symbolId))));
					}
				}
				else
				{
					foreach (var symbolId in symbolIds)
					{
						elementFilters.Add(new FamilyInstanceFilter(document, document.GetElement(symbolId).Id));
					}
				}

				// Symbol filters are OR-ed together and then AND-ed with the FamilyInstance class
				// filter, so only instances reach the minimal converter.
				var instances = new FilteredElementCollector(document)
					.WherePasses(new LogicalAndFilter(new LogicalOrFilter(elementFilters), new ElementClassFilter(typeof(FamilyInstance))))
					.Cast<FamilyInstance>();
				foreach (FamilyInstance familyInstance in instances)
				{
					familyInstances.Add(RvtToCwConverter.SetFamilyInstanceMinimalData(new CW_FamilyInstanceMinimal(), familyInstance));
				}
			}

			return familyInstances;
		}

		/// <inheritdoc />
		public IEnumerable<CreateFamilyInstanceResponse> Post(IEnumerable<CreateFamilyInstanceRequest> requests)
		{
			// Requests run in order through the single-item Post, each in its own transaction.
			// ToList performs every creation now rather than when the result is enumerated. A
			// request whose Post returns null yields a response with a null FamilyInstance.
			return requests.Select(r => new CreateFamilyInstanceResponse
			{
				FamilyInstance = Post(r.SymbolId, r.Location, r.Rotation, r.Parameters, r.LevelId)
			}).ToList();
		}
	}
}
