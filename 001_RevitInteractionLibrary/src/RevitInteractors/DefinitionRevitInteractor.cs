/*
 * Reads parameter definitions from named Revit documents and turns them into CW_ definition
 * models. Each lookup first gets the document from the base class's GetDocument. It then either
 * walks the document's parameter binding map (definitions bound to categories as instance or type
 * parameters) or asks ParameterFilterUtilities which parameters are filterable across a set of
 * categories. Built-in parameters become CW_InternalDefinition straight from the enum value and
 * its label, while bound definitions go through RvtToCwConverter.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionLibrary.Converters;

namespace RevitInteractionLibrary.RevitInteractors
{
	public class DefinitionRevitInteractor : RevitInteractorBase, IDefinitionRevitInteractor
	{
		#region Public methods

		/// <summary>
		/// Scans the binding map in order and returns the first external (shared) definition whose
		/// GUID matches; internal definitions are passed over. Returns null when nothing bound
		/// matches.
		/// </summary>
		public CW_ExternalDefinition Get(string documentTitle, Guid guid)
		{
			Document document = GetDocument(documentTitle);
			DefinitionBindingMapIterator iter = document.ParameterBindings.ForwardIterator();
			while (iter.MoveNext())
			{
				ExternalDefinition extDef = iter.Key as ExternalDefinition;
				if (extDef != null && extDef.GUID == guid)
				{
					CW_ExternalDefinition retVal = RvtToCwConverter.SetExternalDefinition(new CW_ExternalDefinition(), extDef);
					return retVal;
				}
			}
			return null;
		}

		/// <summary>
		/// ParameterCollector may resolve the id to a project or a built-in parameter; anything
		/// that is not an InternalDefinition, a null result included, yields null.
		/// </summary>
		public CW_InternalDefinition Get(string documentTitle, int id)
		{
			Document document = GetDocument(documentTitle);
			Definition definition = ParameterCollector.GetInternalOrBipDefinitionById(document, id);
			InternalDefinition intDef = definition as InternalDefinition;
			if (intDef != null)
			{
				CW_InternalDefinition retVal = RvtToCwConverter.SetInternalDefinition(new CW_InternalDefinition(), intDef);
				return retVal;
			}
			return null;
		}

		/// <summary>
		/// Tries the name as a BuiltInParameter member first, then falls back to the binding map,
		/// where the first definition with exactly this name wins.
		/// </summary>
		public CW_Definition Get(string documentTitle, string name)
		{
			Document document = GetDocument(documentTitle);
			BuiltInParameter bip;
			// Enum.TryParse also accepts numeric strings, so IsDefined rejects numbers that are
			// not members. If the built-in lookup gives no InternalDefinition, control falls
			// through to the name search instead of returning.
			if (Enum.TryParse(name, out bip) && Enum.IsDefined(typeof(BuiltInParameter), bip))
			{
				Definition definition = ParameterCollector.GetInternalOrBipDefinitionById(document, (int)bip);
				InternalDefinition intDef = definition as InternalDefinition;
				if (intDef != null)
				{
					CW_InternalDefinition result = RvtToCwConverter.SetInternalDefinition(new CW_InternalDefinition(), intDef);
					return result;
				}
			}
			DefinitionBindingMapIterator iter = document.ParameterBindings.ForwardIterator();
			while (iter.MoveNext())
			{
				if (iter.Key.Name == name)
				{
					CW_Definition retVal = null;
					ExternalDefinition extDef = iter.Key as ExternalDefinition;
					if (extDef != null)
					{
						retVal = RvtToCwConverter.SetExternalDefinition(new CW_ExternalDefinition(), extDef);
					}
					else
					{
						InternalDefinition intDef = iter.Key as InternalDefinition;
						if (intDef != null)
						{
							retVal = RvtToCwConverter.SetInternalDefinition(new CW_InternalDefinition(), intDef);
						}
					}
					// Returns on the first name match even when retVal is still null because the
					// key is neither external nor internal; later definitions with the same name
					// are never looked at.
					return retVal;
				}
			}
			return null;
		}

		/// <summary>
		/// Lists built-in parameters usable in filters on every target category; bound project or
		/// shared parameters never come back from here.
		/// </summary>
		public IEnumerable<CW_Definition> GetAllBuiltInParameterDefinitions(string documentTitle, IEnumerable<string> categoryNames)
		{
			Document document = GetDocument(documentTitle);
			List <ElementId> targetCategoryIds = new List<ElementId>();
			// A null list means all filterable categories; names with no matching document
			// category are silently dropped, so an all-unknown list leaves targetCategoryIds
			// empty.
			if (categoryNames == null)
			{
				targetCategoryIds = ParameterFilterUtilities.GetAllFilterableCategories().ToList();
			}
			else
			{
				foreach (string categoryName in categoryNames)
				{
					Category category = document.Settings.Categories[categoryName];
					if (category != null)
					{
						targetCategoryIds.Add(category.Id);
					}
				}
			}
			ICollection<ElementId> commonParamIds = ParameterFilterUtilities.GetFilterableParametersInCommon(document, targetCategoryIds);
			List<CW_Definition> cwDefinitions = new List<CW_Definition>();
			foreach (ElementId paramElementId in commonParamIds)
			{
				BuiltInParameter bip;
				// The id is round-tripped through its integer text, so only ids that are defined
				// BuiltInParameter values survive; a project parameter's id fails IsDefined and is
				// skipped. The name comes from LabelUtils, not from a Definition.
				if (Enum.TryParse(paramElementId.IntegerValue.ToString(), out bip) && Enum.IsDefined(typeof(BuiltInParameter), bip))
				{
					cwDefinitions.Add(new CW_InternalDefinition()
					{
						Id = new CW_ElementId((int)bip),
						Name = LabelUtils.GetLabelFor(bip),
						BuiltInParameter = (int)bip
					});
				}
			}
			return cwDefinitions;
		}

		/// <summary>
		/// Gathers definitions bound as instance parameters across several documents. A definition
		/// is kept when any of its bound categories is named in categoryNames (null means all) and,
		/// with mustHaveElements, when the document has an element in those categories.
		/// </summary>
		public IEnumerable<CW_Definition> GetAllInstanceDefinitions(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements)
		{
			List<CW_Definition> retVal = new List<CW_Definition>();
			foreach (string documentTitle in documentTitles)
			{
				Document document = GetDocument(documentTitle);
				DefinitionBindingMapIterator iter = document.ParameterBindings.ForwardIterator();
				while (iter.MoveNext())
				{
					// Deduplicates by name across documents: the first document in documentTitles
					// order to bind a name decides which definition is returned.
					if (!(retVal.Any(x => x.Name == iter.Key.Name)))
					{
						InstanceBinding instBind = iter.Current as InstanceBinding;
						if (instBind != null)
						{
							List<Category> categories = new List<Category>();
							foreach (Category category in instBind.Categories)
							{
								categories.Add(category);
							}
							if (categoryNames == null || categoryNames.Any(x => categories.Any(y => y.Name == x)))
							{
								if (mustHaveElements)
								{
									IEnumerable<Element> elements = ElementCollector.ByCategoryIds(document, categories.Select(x => x.Id));
									if (!(elements.Any()))
									{
										// Moves on to the next binding, so the same name can still
										// be picked up from a later document.
										continue;
									}
								}
								ExternalDefinition extDef = iter.Key as ExternalDefinition;
								if (extDef != null)
								{

									CW_ExternalDefinition definition = RvtToCwConverter.SetExternalDefinition(new CW_ExternalDefinition(), extDef);
									retVal.Add(definition);
								}
								else
								{
									InternalDefinition intDef = iter.Key as InternalDefinition;
									if (intDef != null)
									{

										CW_InternalDefinition definition = RvtToCwConverter.SetInternalDefinition(new CW_InternalDefinition(), intDef);
										retVal.Add(definition);
									}
								}
							}
						}
					}
				}
			}
			return retVal;
		}

		/// <summary>
		/// Same walk as GetAllInstanceDefinitions, but keeps only type bindings.
		/// </summary>
		public IEnumerable<CW_Definition> GetAllTypeDefinitions(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, bool mustHaveElements)
		{
			List<CW_Definition> retVal = new List<CW_Definition>();
			foreach (string documentTitle in documentTitles)
			{
				Document document = GetDocument(documentTitle);
				DefinitionBindingMapIterator iter = document.ParameterBindings.ForwardIterator();
				while (iter.MoveNext())
				{
					if (!(retVal.Any(x => x.Name == iter.Key.Name)))
					{
						TypeBinding typeBind = iter.Current as TypeBinding;
						if (typeBind != null)
						{
							List<Category> categories = new List<Category>();
							foreach (Category category in typeBind.Categories)
							{
								categories.Add(category);
							}
							if (categoryNames == null || categoryNames.Any(x => categories.Any(y => y.Name == x)))
							{
								if (mustHaveElements)
								{
									IEnumerable<Element> elements = ElementCollector.ByCategoryIds(document, categories.Select(x => x.Id));
									if (!(elements.Any()))
									{
										continue;
									}
								}
								ExternalDefinition extDef = iter.Key as ExternalDefinition;
								if (extDef != null)
								{

									CW_ExternalDefinition definition = RvtToCwConverter.SetExternalDefinition(new CW_ExternalDefinition(), extDef);
									retVal.Add(definition);
								}
								else
								{
									InternalDefinition intDef = iter.Key as InternalDefinition;
									if (intDef != null)
									{

										CW_InternalDefinition definition = RvtToCwConverter.SetInternalDefinition(new CW_InternalDefinition(), intDef);
										retVal.Add(definition);
									}
								}
							}
						}
					}
				}
			}
			return retVal;
		}

		/// <summary>
		/// Starts with the filterable built-in parameters common to the categories, built as in
		/// GetAllBuiltInParameterDefinitions. It then adds bound internal definitions whose id is
		/// also in that common set, converted through RvtToCwConverter.CreateDefinition.
		/// </summary>
		public IEnumerable<CW_Definition> GetDefinitionsWithinCategories(string documentTitle, IEnumerable<string> categoryNames)
		{
			Document document = GetDocument(documentTitle);
			List<ElementId> targetCategoryIds = new List<ElementId>();
			if (categoryNames == null)
			{
				targetCategoryIds = ParameterFilterUtilities.GetAllFilterableCategories().ToList();
			}
			else
			{
				foreach (string categoryName in categoryNames)
				{
					Category category = document.Settings.Categories[categoryName];
					if (category != null)
					{
						targetCategoryIds.Add(category.Id);
					}
				}
			}
			ICollection<ElementId> commonParamIds = ParameterFilterUtilities.GetFilterableParametersInCommon(document, targetCategoryIds);
			List<CW_Definition> cwDefinitions = new List<CW_Definition>();
			foreach (ElementId paramElementId in commonParamIds)
			{
				BuiltInParameter bip;
				if (Enum.TryParse(paramElementId.IntegerValue.ToString(), out bip) && Enum.IsDefined(typeof(BuiltInParameter), bip))
				{
					cwDefinitions.Add(new CW_InternalDefinition()
					{
						Id = new CW_ElementId((int)bip),
						Name = LabelUtils.GetLabelFor(bip),
						BuiltInParameter = (int)bip
					});
				}
			}
			DefinitionBindingMapIterator iter = document.ParameterBindings.ForwardIterator();
			while (iter.MoveNext())
			{
				Definition def = iter.Key;
				InternalDefinition intDef = def as InternalDefinition;
				if (intDef != null)
				{
					// Ids are compared by integer value rather than by ElementId reference.
					if (commonParamIds.Any(x => x.IntegerValue == intDef.Id.IntegerValue))
					{
						cwDefinitions.Add(RvtToCwConverter.CreateDefinition(intDef));
					}
				}
			}
			return cwDefinitions;
		}
		#endregion

		#region Private methods
		#endregion
	}
}
