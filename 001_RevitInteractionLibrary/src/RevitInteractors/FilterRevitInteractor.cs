/*
 * Runs filters over one or more Revit documents and returns the matching elements as light or
 * minimal models. Each overload gets the document for an empty title plus one document per listed
 * title. It hands these, with the filters and category names, to FilterExecutor.RunFilters. The
 * returned elements are converted in the order received.
 */
using RevitInteractionContracts.Enums;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionLibrary.Filtering;
using System.Collections.Generic;

namespace RevitInteractionLibrary.RevitInteractors
{
    /// <inheritdoc />
	public class FilterRevitInteractor: RevitInteractorBase,IFilterRevitInteractor
	{
		/// <inheritdoc />
		public IEnumerable<CW_ElementLight> Get(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames)
		{
			//get documents
			var documents = new List<Document>();
			// The document for an empty title goes to RunFilters separately from the list built
			// from documentTitles.
			Document currentDocument = GetDocument("");


			// documentTitles is enumerated directly, so it must not be null; each title adds one
			// document, repeated titles included.
			foreach (string docTitle in documentTitles)
			{
				Document doc = GetDocument(docTitle);
				documents.Add(doc);
			}


			//execute filters
			List<Element> elements = FilterExecutor.RunFilters(currentDocument, documents, filters, categoryNames);

			//convert elements
			var cw_elements = new List<CW_ElementLight>();
			foreach (Element element in elements)
			{
				CW_ElementLight cw_element;

				// Each element is converted by its runtime type: family instance, assembly
				// instance, group or spatial element. Any other element falls back to the generic
				// CW_ElementLight.
				if (element is FamilyInstance)
				{
					cw_element = RvtToCwConverter.SetFamilyInstanceLightData(new CW_FamilyInstanceLight(), element as FamilyInstance);
				}
				else if (element is AssemblyInstance)
				{
					cw_element = RvtToCwConverter.SetAssemblyInstanceLightData(new CW_AssemblyInstanceLight(), element as AssemblyInstance);
				}
				else if (element is Group)
				{
					cw_element = RvtToCwConverter.SetGroupLightData(new CW_GroupLight(), element as Group);
				}
				else if (element is SpatialElement)
				{
					cw_element = RvtToCwConverter.SetSpatialElementLightData(new CW_SpatialElementLight(), element as SpatialElement);
				}
				else
				{
					cw_element = RvtToCwConverter.SetElementLightData(new CW_ElementLight(), element);
				}

				cw_elements.Add(cw_element);
			}


			return cw_elements;
		}

        /// <inheritdoc />
		/// <summary>
		/// FilterType has the single value All, so these take the same path as the three-argument
		/// forms.
		/// </summary>
		public IEnumerable<CW_ElementLight> Get(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType)
		{
			return Get(documentTitles, filters, categoryNames);
		}

		public IEnumerable<CW_ElementMinimal> GetMinimal(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames, FilterType filterType)
		{
			return GetMinimal(documentTitles, filters, categoryNames);
		}

        public IEnumerable<CW_ElementMinimal> GetMinimal(IEnumerable<string> documentTitles, IEnumerable<Filter> filters, IEnumerable<string> categoryNames)
        {
			//get documents
			var documents = new List<Document>();
			Document currentDocument = GetDocument("");

			foreach (string docTitle in documentTitles)
			{
				Document doc = GetDocument(docTitle);
				documents.Add(doc);
			}


			//execute filters
			List<Element> elements = FilterExecutor.RunFilters(currentDocument, documents, filters, categoryNames);

			//convert elements
			var cw_elements = new List<CW_ElementMinimal>();
			foreach (Element element in elements)
			{
				// Elements for which the converter returns null are dropped, so the result can be
				// shorter than the filter output.
				CW_ElementMinimal cw_elementWithNotSetLocation = RvtToCwConverter.ConvertElementToCW_ElementMinimal(element);

				if (cw_elementWithNotSetLocation != null)
				{
					cw_elements.Add(cw_elementWithNotSetLocation);
				}
			}

			return cw_elements;
		}
	}
}
