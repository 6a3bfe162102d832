/*
 * Lists a document's group types as CW_GroupTypeLight models, either all of them or one chosen by
 * numeric id or unique id. An unresolved document gives an empty list, and so does an id that
 * matches no element.
 */
using Autodesk.Revit.Attributes;
using Autodesk.Revit.DB;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.RevitInteractors;
using System.Collections.Generic;
using System.Linq;

namespace RevitInteractionLibrary.RevitInteractors
{
    /// <inheritdoc />
	public class GroupTypeRevitInteractor: RevitInteractorBase,IGroupTypeRevitInteractor
	{
		/// <inheritdoc />
		public IEnumerable<CW_GroupTypeLight> GetLight(string documentTitle, string id)
		{
			var groupTypes = new List<CW_GroupTypeLight>();
			Document document;
			if ((document = GetDocument(documentTitle)) != null)
			{
                var elements = new List<Element>();
                if (string.IsNullOrEmpty(id))
                {
                    elements = new FilteredElementCollector(document).
                               WherePasses(new ElementClassFilter(typeof(GroupType))).ToList();
                }
                else
                {
                    Element element = null;
                    // "812" is read as ElementId 812 and any other string as a unique id; an id
                    // that resolves to nothing adds no element.
                    var idSuccess = int.TryParse(id, out int intId);
                    if (idSuccess)
                    {
                        element = document.GetElement(new ElementId(intId));
                    }
                    else
                    {
                        element = document.GetElement(id);
                    }

                    if (element != null)
                    {
                        elements.Add(element);
                    }
                }

                foreach (GroupType groupType in elements)
				{
					CW_GroupTypeLight cw_groupType = RvtToCwConverter.SetGroupTypeLightData(new CW_GroupTypeLight(), groupType);
					groupTypes.Add(cw_groupType);
				}
			}

			return groupTypes;
		}
	}
}
