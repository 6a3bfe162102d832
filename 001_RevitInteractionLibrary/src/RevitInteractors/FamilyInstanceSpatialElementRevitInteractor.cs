/*
 * Finds the family instances that belong to one room or space, given its unique id. The first
 * Solid in the spatial element's geometry narrows the search to FamilyInstance elements that
 * intersect it, optionally limited to given family symbol ids. Each candidate is then kept only
 * when its own Space or Room carries that same unique id.
 */
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.Architecture;
using Autodesk.Revit.DB.Mechanical;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace RevitInteractionLibrary.RevitInteractors
{
    /// <inheritdoc />
	public class FamilyInstanceSpatialElementRevitInteractor: RevitInteractorBase,IFamilyInstanceSpatialElementRevitInteractor
	{
		/// <inheritdoc />
		public IEnumerable<CW_FamilyInstanceLight> Get(string documentTitle, string spatialUniqueId, IEnumerable<int> familySymbolIds = null)
		{
			Document document = GetDocument(documentTitle);
			//Collect the geometry of the chosen room

			Element room = document.GetElement(spatialUniqueId);
			ElementClassFilter categoryFilter = new ElementClassFilter(typeof(FamilyInstance));
			// Geometry is read with default Options and only the first Solid found is used; an
			// element yielding no Solid returns an empty list.
			GeometryElement geomElement = room.get_Geometry(new Options());
			Solid roomSolid = null;
			foreach (GeometryObject geomObj in geomElement)
			{
				roomSolid = geomObj as Solid;
				if (roomSolid != null)
				{
					break;
				}
			}

			if (roomSolid == null)
            {
				return new List<CW_FamilyInstanceLight>();
            }

			ElementIntersectsSolidFilter solidFilter = new ElementIntersectsSolidFilter(roomSolid);
			LogicalAndFilter logicalAndFilter = new LogicalAndFilter(categoryFilter, solidFilter);

			//optional family symbol filter
            if (familySymbolIds != null && familySymbolIds.Count() > 0)
            {
				List<ElementFilter> elementFilters = new List<ElementFilter>();
				// Each symbol id becomes a FamilyInstanceFilter. These are OR-ed so an instance of
				// any listed symbol passes, then AND-ed onto the class and solid filters.
				foreach (var symbolId in familySymbolIds)
                {
					ElementId elementId = new ElementId(symbolId);

					FamilyInstanceFilter familySymbolFilter = new FamilyInstanceFilter(document, elementId);
					
					elementFilters.Add(familySymbolFilter);
				}

				LogicalOrFilter logicalOrFilter = new LogicalOrFilter(elementFilters);

				logicalAndFilter = new LogicalAndFilter(logicalAndFilter, logicalOrFilter);

			}

			IEnumerable<FamilyInstance> instances = new FilteredElementCollector(document).WherePasses(logicalAndFilter).Cast<FamilyInstance>();

			//Create CW Instances
			List<CW_FamilyInstanceLight> cwInstances = new List<CW_FamilyInstanceLight>();
			
			foreach (FamilyInstance instance in instances)
			{
				SpatialElement spEl = null;

				//check if its room or space
				Space space = instance.Space;
				// An instance's Space is checked first, and its Room only when the Space does not match.
				if(space != null && space.UniqueId == spatialUniqueId)
                {
					spEl = space;
                }
				else
                {
					Room instanceRoom = instance.Room;
					if (instanceRoom != null && instanceRoom.UniqueId == spatialUniqueId)
					{
						spEl = instanceRoom;
					}
				}
				
				// Intersecting the solid is not enough: an instance whose assigned Space or Room
				// is a different spatial element, such as one in a neighbouring room, is left out.
				if(spEl != null && spEl.UniqueId == spatialUniqueId)
                {
					CW_FamilyInstanceLight cWInstance = RvtToCwConverter.SetFamilyInstanceLightData(new CW_FamilyInstanceLight(), instance);
					cwInstances.Add(cWInstance);
                }
			}
			
			return cwInstances;
		}
	}
}
