/*
 * Resolves Revit parameter definitions and parameters from names, id strings and bindings, and
 * reads or writes parameter values as strings or boxed objects. Most lookups walk
 * document.ParameterBindings with a forward iterator. Built-in parameters have no binding, so they
 * are found by parsing the BuiltInParameter enum and sampling an element that carries the
 * parameter. Definitions are identified by one string form: the integer id for internal
 * definitions and the GUID text for external ones, as produced by GetDefinitionId and accepted by
 * the id-based lookups. To get a Parameter for a definition, the code picks element classes by
 * binding kind (element types for type bindings, instances and spatial elements for instance
 * bindings) and reads the parameter from an element that matches.
 */
using Autodesk.Revit.DB;
using RevitInteractionLibrary.Filtering;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.Models;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace RevitInteractionLibrary
{
	/// <summary>
	/// Its public members are static and share no state; each works only on the document, element
	/// or parameter passed in.
	/// </summary>
	public class ParameterCollector
	{
		/// <summary>
		/// Returns the ids of the categories a definition is bound to. A definition with no
		/// binding, or with a binding that is not an ElementBinding, yields an empty list rather
		/// than null, so callers can enumerate the result directly.
		/// </summary>
		public static IEnumerable<ElementId> GetDefinitionCategoryIds(Document document, Definition definition)
		{
			List<ElementId> categoryIds = new List<ElementId>();
			ElementBinding elementBinding = document.ParameterBindings[definition] as ElementBinding;
			if (elementBinding != null)
			{
				CategorySetIterator categorySetIterator = elementBinding.Categories.ForwardIterator();
				while (categorySetIterator.MoveNext())
				{
					Category category = categorySetIterator.Current as Category;
					if (category != null)
					{
						categoryIds.Add(category.Id);
					}
				}
			}
			return categoryIds;
		}

		/// <summary>
		/// Writes a string into a parameter, converting it according to the parameter's storage
		/// type. Text that fails to parse for Integer, Double or ElementId storage leaves the
		/// parameter unchanged and raises no error, and storage types without a case, such as None,
		/// are ignored. Revit only accepts Set inside an open transaction, so the caller must
		/// provide one.
		/// </summary>
		public static void SetParameter(Parameter parameter, string value)
		{
			switch (parameter.StorageType)
			{
			case StorageType.Integer:
			{
				int integerValue;
				if (int.TryParse(value, out integerValue))
				{
					parameter.Set(integerValue);
				}
				break;
			}
			case StorageType.Double:
			{
				double doubleValue;
				// double.TryParse uses the current culture, so "1,5" and "1.5" are read
				// differently depending on machine settings. The number is stored as given, in the
				// parameter's internal units.
				if (double.TryParse(value, out doubleValue))
				{
					parameter.Set(doubleValue);
				}
				break;
			}
			case StorageType.String:
				parameter.Set(value);
				break;
			case StorageType.ElementId:
			{
				int idValue;
				// The text is the integer id value; for example "12345" sets the parameter to new
				// ElementId(12345).
				if (int.TryParse(value, out idValue))
				{
					parameter.Set(new ElementId(idValue));
				}
				break;
			}
			}
		}

		/// <summary>
		/// Reports whether the bound definition with this id string uses a type binding. It answers
		/// true when the id or the document is missing, when no bound definition has the id, or
		/// when the binding is neither a type nor an instance binding. Only an instance binding
		/// gives false.
		/// </summary>
		public static bool DefinitionIsTypeDefinition(Document document, string definitionId)
		{
			if (string.IsNullOrEmpty(definitionId) || document == null)
			{
				return true;
			}
			DefinitionBindingMapIterator definitionBindingMapIterator = document.ParameterBindings.ForwardIterator();
			while (definitionBindingMapIterator.MoveNext())
			{
				bool isRequestedDefinition = false;
				InternalDefinition internalDefinition = definitionBindingMapIterator.Key as InternalDefinition;
				if (internalDefinition != null)
				{
					// The id is compared as text, so "-5" matches an internal id of -5, but " -5"
					// or "+5" does not.
					if (internalDefinition.Id.IntegerValue.ToString() == definitionId)
					{
						isRequestedDefinition = true;
					}
				}
				else
				{
					ExternalDefinition externalDefinition = definitionBindingMapIterator.Key as ExternalDefinition;
					// Guid.ToString() gives lowercase hyphenated text, so a GUID written in upper
					// case or wrapped in braces does not match here.
					if (externalDefinition != null && externalDefinition.GUID.ToString() == definitionId)
					{
						isRequestedDefinition = true;
					}
				}
				if (isRequestedDefinition)
				{
					if (definitionBindingMapIterator.Current is TypeBinding)
					{
						return true;
					}
					if (definitionBindingMapIterator.Current is InstanceBinding)
					{
						return false;
					}
				}
			}
			return true;
		}

		/// <summary>
		/// Resolves a parameter name to a parameter id. A string that names a defined
		/// BuiltInParameter member returns that built-in id at once. Otherwise the bound
		/// definitions are searched by name: an internal definition gives its own id, and any other
		/// definition triggers a search for an element in a bound category and a fitting class,
		/// whose same-named parameter supplies the id. Null means there was no match, or no element
		/// carried the parameter.
		/// </summary>
		public static ElementId GetParameterIdByName(Document document, string parameterName)
		{
			BuiltInParameter builtInParameter;
			// Enum.TryParse also accepts numeric text, so "99999999" parses to an undefined value.
			// IsDefined rejects such values, so only real members take this path.
			if (Enum.TryParse<BuiltInParameter>(parameterName, out builtInParameter) && Enum.IsDefined(typeof(BuiltInParameter), builtInParameter))
			{
				return new ElementId(builtInParameter);
			}
			DefinitionBindingMapIterator definitionBindingMapIterator = document.ParameterBindings.ForwardIterator();
			while (definitionBindingMapIterator.MoveNext())
			{
				if (definitionBindingMapIterator.Key.Name == parameterName)
				{
					InternalDefinition internalDefinition = definitionBindingMapIterator.Key as InternalDefinition;
					if (internalDefinition != null)
					{
						return internalDefinition.Id;
					}
					ElementFilter f;
					InstanceBinding instanceBinding;
					if ((instanceBinding = (definitionBindingMapIterator.Current as InstanceBinding)) != null)
					{
						List<ElementFilter> elementFilters = new List<ElementFilter>();
						foreach (Category category in instanceBinding.Categories)
						{
							elementFilters.Add(new ElementCategoryFilter(category.Id));
						}
						// These classes carry instance parameters. The category OR filter is
						// combined with this class OR filter by AND, which limits the search to
						// instances in the bound categories.
						List<ElementFilter> instanceClassFilters = new List<ElementFilter>
						{
							new ElementClassFilter(typeof(SpatialElement)),
							new ElementClassFilter(typeof(FamilyInstance)),
							new ElementClassFilter(typeof(AssemblyInstance)),
							new ElementClassFilter(typeof(Group))
						};
						LogicalOrFilter filter = new LogicalOrFilter(elementFilters);
						LogicalOrFilter instanceClassFilter = new LogicalOrFilter(instanceClassFilters);
						f = new LogicalAndFilter(instanceClassFilter, filter);
					}
					else
					{
						TypeBinding typeBinding = definitionBindingMapIterator.Current as TypeBinding;
						List<ElementFilter> typeCategoryFilters = new List<ElementFilter>();
						foreach (Category typeCategory in typeBinding.Categories)
						{
							typeCategoryFilters.Add(new ElementCategoryFilter(typeCategory.Id));
						}
						LogicalOrFilter typeCategoryFilter = new LogicalOrFilter(typeCategoryFilters);
						// Type bindings live on element types, so the search targets family
						// symbols, assembly types and group types in the bound categories.
						List<ElementFilter> typeClassFilters = new List<ElementFilter>
						{
							new ElementClassFilter(typeof(FamilySymbol)),
							new ElementClassFilter(typeof(AssemblyType)),
							new ElementClassFilter(typeof(GroupType))
						};
						LogicalOrFilter typeClassFilter = new LogicalOrFilter(typeClassFilters);
						f = new LogicalAndFilter(typeClassFilter, typeCategoryFilter);
					}
					FilteredElementCollector filteredElementCollector = new FilteredElementCollector(document).WherePasses(f);
					foreach (Element element in filteredElementCollector)
					{
						// GetParameters can return several parameters with the same name, and the
						// first is taken. The loop stops at the first element that has one. If no
						// element does, the outer loop moves on to later bindings with the same
						// name.
						Parameter parameter = element.GetParameters(parameterName).FirstOrDefault<Parameter>();
						if (parameter != null)
						{
							return parameter.Id;
						}
					}
				}
			}
			return null;
		}

		/// <summary>
		/// Returns the first bound definition whose name matches exactly, in binding map iteration
		/// order, or null if none does. Unbound built-in parameters are never found here.
		/// </summary>
		public static Definition GetDefinitionByName(Document document, string parameterName)
		{
			DefinitionBindingMapIterator definitionBindingMapIterator = document.ParameterBindings.ForwardIterator();
			while (definitionBindingMapIterator.MoveNext())
			{
				if (definitionBindingMapIterator.Key.Name == parameterName)
				{
					return definitionBindingMapIterator.Key;
				}
			}
			return null;
		}

		/// <summary>
		/// Follows the same rule as the string overload, but looks the binding up directly. It
		/// returns true for a type binding, for a null argument and for an unbound definition, and
		/// false only for an instance binding.
		/// </summary>
		public static bool DefinitionIsTypeDefinition(Document document, Definition definition)
		{
			if (definition == null || document == null)
			{
				return true;
			}
			Binding binding = document.ParameterBindings[definition];
			if (binding is TypeBinding)
			{
				return true;
			}
			if (binding is InstanceBinding)
			{
				return false;
			}
			return true;
		}

		/// <summary>
		/// Matches a wrapper definition to a parameter. An external wrapper is compared by GUID,
		/// but only when the parameter is shared. An internal wrapper is compared by integer id,
		/// but only when the parameter is not shared. An internal wrapper paired with a shared
		/// parameter gives false, and an external wrapper with a non-shared parameter falls through
		/// to the internal check.
		/// </summary>
		public static bool CheckIfParameterIdsMatch(CW_Definition cwDefinition, Parameter parameter)
		{
			CW_ExternalDefinition cw_ExternalDefinition;
			if ((cw_ExternalDefinition = (cwDefinition as CW_ExternalDefinition)) != null && parameter.IsShared)
			{
				return cw_ExternalDefinition.GUID == parameter.GUID;
			}
			CW_InternalDefinition cw_InternalDefinition;
			return (cw_InternalDefinition = (cwDefinition as CW_InternalDefinition)) != null && !parameter.IsShared && cw_InternalDefinition.Id.IntegerValue == parameter.Id.IntegerValue;
		}

		public static Definition GetInternalOrBipDefinitionById(Document document, int parameterId)
		{
			// Bound internal definitions are searched first, so a project parameter with this id
			// is returned without sampling any elements.
			DefinitionBindingMapIterator definitionBindingMapIterator = document.ParameterBindings.ForwardIterator();
			while (definitionBindingMapIterator.MoveNext())
			{
				InternalDefinition internalDefinition;
				if ((internalDefinition = (definitionBindingMapIterator.Key as InternalDefinition)) != null && internalDefinition.Id.IntegerValue == parameterId)
				{
					return internalDefinition;
				}
			}
			BuiltInParameter builtInParameter;
			// Used when no bound internal definition has this id. Built-in parameters use negative
			// ids, so the numeric string is parsed directly into the enum. GetBuiltInParameter can
			// return null, and then null is returned.
			if (Enum.TryParse<BuiltInParameter>(parameterId.ToString(), out builtInParameter) && Enum.IsDefined(typeof(BuiltInParameter), builtInParameter))
			{
				Parameter parameter = ParameterCollector.GetBuiltInParameter(document, builtInParameter);
				return parameter?.Definition;
			}
			return null;
		}

		/// <summary>
		/// Finds a bound external definition whose GUID equals parameterId. Null is returned when
		/// no binding has it.
		/// </summary>
		public static Definition GetExternalDefinitionById(Document document, Guid parameterId)
		{
			DefinitionBindingMapIterator definitionBindingMapIterator = document.ParameterBindings.ForwardIterator();
			while (definitionBindingMapIterator.MoveNext())
			{
				ExternalDefinition externalDefinition;
				if ((externalDefinition = (definitionBindingMapIterator.Key as ExternalDefinition)) != null && externalDefinition.GUID == parameterId)
				{
					return externalDefinition;
				}
			}
			BuiltInParameter builtInParameter;
			if (Enum.TryParse<BuiltInParameter>(parameterId.ToString(), out builtInParameter) && Enum.IsDefined(typeof(BuiltInParameter), builtInParameter))
			{
				Parameter parameter = ParameterCollector.GetBuiltInParameter(document, builtInParameter);
				return parameter.Definition;
			}
			return null;
		}

		/// <summary>
		/// Looks up a bound definition by the same id strings that GetDefinitionId produces. Unlike
		/// GetDefinitionById, it never falls back to built-in parameters, which have no binding, so
		/// their ids return null. An empty or null id returns null at once.
		/// </summary>
		public static Definition GetDefinitionById_NullIfBip(Document document, string parameterId)
		{
			if (string.IsNullOrEmpty(parameterId))
			{
				return null;
			}
			DefinitionBindingMapIterator definitionBindingMapIterator = document.ParameterBindings.ForwardIterator();
			while (definitionBindingMapIterator.MoveNext())
			{
				InternalDefinition internalDefinition = definitionBindingMapIterator.Key as InternalDefinition;
				if (internalDefinition != null)
				{
					if (internalDefinition.Id.IntegerValue.ToString() == parameterId)
					{
						return internalDefinition;
					}
				}
				else
				{
					ExternalDefinition externalDefinition = definitionBindingMapIterator.Key as ExternalDefinition;
					if (externalDefinition != null && externalDefinition.GUID.ToString() == parameterId)
					{
						return externalDefinition;
					}
				}
			}
			return null;
		}

		/// <summary>
		/// Gets a Parameter instance for a built-in parameter by finding an element that has it.
		/// The filter rule compares the parameter with ruleValue, which is empty, or "-1" for
		/// ElementId storage, using Equals. The filter is inverted, so elements pass when that
		/// comparison does not hold. The parameter of the first passing element is returned, and
		/// null when no element passes.
		/// </summary>
		public static Parameter GetBuiltInParameter(Document document, BuiltInParameter bip)
		{
			ParameterValueProvider parameterValueProvider = new ParameterValueProvider(new ElementId(bip));
			StorageType typeOfStorage = document.get_TypeOfStorage(bip);
			string ruleValue = string.Empty;
			if (typeOfStorage == StorageType.ElementId)
			{
				ruleValue = "-1";
			}
			FilterRule filterRule = FilterRuleProvider.GetFilterRule(ruleValue, parameterValueProvider, typeOfStorage, CompareType.Equals);
			ElementFilter elementFilter = new ElementParameterFilter(filterRule, true);
			FilteredElementCollector elementsWithParameter = new FilteredElementCollector(document).WherePasses(elementFilter);
			if (!elementsWithParameter.Any<Element>())
			{
				return null;
			}
			return elementsWithParameter.First<Element>().get_Parameter(bip);
		}

		/// <summary>
		/// Returns the parameter for a definition from the first element in elements that has it.
		/// ConvertDefinitionListToParameterList uses it for unbound definitions and passes one
		/// element of each type and category.
		/// </summary>
		public static Parameter GetBuiltInParameter(Document document, Definition definition, IEnumerable<Element> elements)
		{
			// FirstOrDefault yields null when no element has the definition, and then the result
			// is null. The caller checks for a null result from this path.
			return elements.FirstOrDefault(x => x.get_Parameter(definition) != null)?.get_Parameter(definition);
		}

		/// <summary>
		/// Turns definitions into one sample Parameter each. Elements are collected once up front
		/// and grouped by category id. A bound definition tries the first element of each bound
		/// category in turn until one has the parameter, while an unbound definition searches the
		/// sample set from GetOneElementOfEachTypeAndCategory. Definitions that no element carries
		/// are left out, so the result can be shorter than the input.
		/// </summary>
		public static IEnumerable<Parameter> ConvertDefinitionListToParameterList(Document document, IEnumerable<Definition> definitions)
		{
			// Keyed by category id so each bound category can be looked up directly. An ILookup
			// returns an empty sequence for a missing key, so categories without elements are
			// simply passed over.
			ILookup<ElementId, Element> symbolsByCategory = ElementCollector.ByClasses(document, new List<Type>
			{
				typeof(FamilySymbol)
			}).ToLookup<Element, ElementId>((Element x) => x.Category.Id);
			ILookup<ElementId, Element> instancesByCategory = ElementCollector.ByClasses(document, new List<Type>
			{
				typeof(FamilyInstance),
				typeof(AssemblyInstance),
				typeof(SpatialElement)
			}).ToLookup<Element, ElementId>((Element x) => x.Category.Id);
			IEnumerable<Element> oneElementOfEachTypeAndCategory = ElementCollector.GetOneElementOfEachTypeAndCategory(document);
			List<Parameter> parameters = new List<Parameter>();
			foreach (Definition definition in definitions)
			{
				ElementBinding elementBinding = document.ParameterBindings[definition] as ElementBinding;
				if (elementBinding == null)
				{
					Parameter builtInParameter = ParameterCollector.GetBuiltInParameter(document, definition, oneElementOfEachTypeAndCategory);
					if (builtInParameter != null)
					{
						parameters.Add(builtInParameter);
					}
				}
				else
				{
					CategorySetIterator categorySetIterator = elementBinding.Categories.ForwardIterator();
					while (categorySetIterator.MoveNext())
					{
						IEnumerable<Element> categoryElements = new List<Element>();
						// Instance bindings read from instances and type bindings from family
						// symbols. Only the first element of a category is checked, so a later
						// element of the same category is never tried.
						if (elementBinding is InstanceBinding)
						{
							categoryElements = instancesByCategory[(categorySetIterator.Current as Category).Id];
						}
						else
						{
							categoryElements = symbolsByCategory[(categorySetIterator.Current as Category).Id];
						}
						Element element;
						if ((element = categoryElements.FirstOrDefault<Element>()) != null)
						{
							Parameter parameter;
							if ((parameter = element.get_Parameter(definition)) != null)
							{
								parameters.Add(parameter);
								// One parameter per definition is enough, so the category loop
								// stops at the first hit.
								break;
							}
						}
					}
				}
			}
			return parameters;
		}

		/// <summary>
		/// Chooses the lookup by the shape of the id. Text that parses as a GUID goes to the
		/// external search, and integer text goes to the internal and built-in search. For example,
		/// "-1001" becomes the int -1001. Text that is neither, including null, yields null.
		/// </summary>
		public static Definition GetDefinitionById(Document document, string parameterId)
		{
			Definition result = null;
			Guid guid;
			if (Guid.TryParse(parameterId, out guid))
			{
				result = ParameterCollector.GetExternalDefinitionById(document, guid);
			}
			else
			{
				int internalId;
				if (int.TryParse(parameterId, out internalId))
				{
					result = ParameterCollector.GetInternalOrBipDefinitionById(document, internalId);
				}
			}
			return result;
		}

		/// <summary>
		/// Returns a Parameter for a definition by reading it from one element that has it. An
		/// unbound internal definition that names a defined built-in parameter is found with an
		/// inverted Equals filter, as in GetBuiltInParameter. A bound definition is read from the
		/// first element of a filterable bound category whose class fits the binding kind. Null is
		/// returned when no element qualifies or when the first element lacks the parameter.
		/// </summary>
		public static Parameter GetParameterByDefinition(Document document, Definition definition)
		{
			ElementBinding elementBinding = document.ParameterBindings[definition] as ElementBinding;
			if (elementBinding == null)
			{
				InternalDefinition internalDefinition;
				if ((internalDefinition = (definition as InternalDefinition)) != null)
				{
					BuiltInParameter builtInParameter;
					if (Enum.TryParse<BuiltInParameter>(internalDefinition.BuiltInParameter.ToString(), out builtInParameter) && Enum.IsDefined(typeof(BuiltInParameter), builtInParameter))
					{
						ParameterValueProvider parameterValueProvider = new ParameterValueProvider(new ElementId(internalDefinition.BuiltInParameter));
						StorageType typeOfStorage = document.get_TypeOfStorage(builtInParameter);
						// Unlike GetBuiltInParameter, this uses the empty rule value for every
						// storage type, including ElementId.
						FilterRule filterRule = FilterRuleProvider.GetFilterRule(string.Empty, parameterValueProvider, typeOfStorage, CompareType.Equals);
						ElementFilter elementFilter = new ElementParameterFilter(filterRule, true);
						FilteredElementCollector elementsWithParameter = new FilteredElementCollector(document).WherePasses(elementFilter);
						if (elementsWithParameter.Any<Element>())
						{
							return elementsWithParameter.First<Element>().get_Parameter(definition);
						}
						return null;
					}
				}
			}
			// If elementBinding is null and the definition is not an InternalDefinition with a
			// defined BuiltInParameter, null is returned.
			if (elementBinding == null)
			{
				return null;
			}
			CategorySetIterator categorySetIterator = elementBinding.Categories.ForwardIterator();
			List<ElementId> categories = new List<ElementId>();
			while (categorySetIterator.MoveNext())
			{
				Category category = categorySetIterator.Current as Category;
				categories.Add(category.Id);
			}
			// Categories that Revit cannot use in parameter filters are dropped before the
			// collector is built.
			categories = Autodesk.Revit.DB.ParameterFilterUtilities.RemoveUnfilterableCategories(categories).ToList<ElementId>();
			List<Type> types = new List<Type>();
			if (elementBinding as TypeBinding != null)
			{
				types.Add(typeof(FamilySymbol));
				types.Add(typeof(AssemblyType));
				types.Add(typeof(GroupType));
			}
			else
			{
				types.Add(typeof(FamilyInstance));
				types.Add(typeof(SpatialElement));
				types.Add(typeof(AssemblyInstance));
			}
			FilteredElementCollector filteredElementCollector = ElementCollector.ByClassesAndCategories(document, categories, types);
			if (filteredElementCollector.Any<Element>())
			{
				// Only the first element is tried. If it lacks the parameter, null is returned
				// even when other elements have it.
				Element element = filteredElementCollector.FirstElement();
				Parameter parameter = element.get_Parameter(definition);
				if (parameter != null)
				{
					return parameter;
				}
			}
			return null;
		}

		/// <summary>
		/// Lists definitions that have a type binding. When categoryIds is null, every type-bound
		/// definition is returned. Otherwise a definition is added once for each requested category
		/// it is bound to.
		/// </summary>
		public static IEnumerable<Definition> GetTypeParameterDefinitionsWithinCategories(Document document, IEnumerable<ElementId> categoryIds = null)
		{
			List<Definition> definitions = new List<Definition>();
			DefinitionBindingMapIterator definitionBindingMapIterator = document.ParameterBindings.ForwardIterator();
			while (definitionBindingMapIterator.MoveNext())
			{
				TypeBinding typeBinding;
				if ((typeBinding = (definitionBindingMapIterator.Current as TypeBinding)) != null)
				{
					if (categoryIds != null)
					{
						using (IEnumerator<ElementId> enumerator = categoryIds.GetEnumerator())
						{
							while (enumerator.MoveNext())
							{
								ElementId elementId = enumerator.Current;
								CategorySetIterator categorySetIterator = typeBinding.Categories.ForwardIterator();
								while (categorySetIterator.MoveNext())
								{
									Category category;
									if ((category = (categorySetIterator.Current as Category)) != null && category.Id == elementId)
									{
										definitions.Add(definitionBindingMapIterator.Key);
										break;
									}
								}
							}
							// continue skips the unconditional Add below, so that Add is reached
							// only when categoryIds is null. The using block still disposes the
							// enumerator on the way out.
							continue;
						}
					}
					definitions.Add(definitionBindingMapIterator.Key);
				}
			}
			return definitions;
		}

		/// <summary>
		/// Works as the instance-binding counterpart of
		/// GetTypeParameterDefinitionsWithinCategories, with the same rules. A null categoryIds
		/// returns all instance-bound definitions; otherwise a definition is added once for each
		/// requested category in its binding.
		/// </summary>
		public static IEnumerable<Definition> GetInstanceDefinitionsWithinCategories(Document document, IEnumerable<ElementId> categoryIds = null)
		{
			List<Definition> definitions = new List<Definition>();
			DefinitionBindingMapIterator definitionBindingMapIterator = document.ParameterBindings.ForwardIterator();
			while (definitionBindingMapIterator.MoveNext())
			{
				InstanceBinding instanceBinding;
				if ((instanceBinding = (definitionBindingMapIterator.Current as InstanceBinding)) != null)
				{
					if (categoryIds != null)
					{
						foreach (ElementId elementId in categoryIds)
						{
							CategorySetIterator categorySetIterator = instanceBinding.Categories.ForwardIterator();
							while (categorySetIterator.MoveNext())
							{
								Category category;
								if ((category = (categorySetIterator.Current as Category)) != null && category.Id == elementId)
								{
									definitions.Add(definitionBindingMapIterator.Key);
									break;
								}
							}
						}
					}
					else
					{
						definitions.Add(definitionBindingMapIterator.Key);
					}
				}
			}
			return definitions;
		}

		/// <summary>
		/// Formats a parameter value as text by storage type. Doubles are the raw internal value
		/// formatted with the current culture, not the display string. ElementId values become
		/// their integer, for example "-1" for an unset reference. A null parameter or None storage
		/// gives an empty string, and String storage returns whatever AsString returns.
		/// </summary>
		public static string GetParameterValueAsString(Parameter parameter)
		{
			if (parameter != null)
			{
				switch (parameter.StorageType)
				{
				case StorageType.Integer:
					return parameter.AsInteger().ToString();
				case StorageType.Double:
					return parameter.AsDouble().ToString();
				case StorageType.String:
					return parameter.AsString();
				case StorageType.ElementId:
					return parameter.AsElementId().IntegerValue.ToString();
				}
			}
			return string.Empty;
		}

		/// <summary>
		/// Gives a display-oriented variant. Doubles are rounded to one decimal place, so 3.14159
		/// becomes "3.1". ElementId values use AsValueString, the text Revit shows for the
		/// reference, instead of the id. A null parameter and None storage both give null here,
		/// unlike the empty string from GetParameterValueAsString.
		/// </summary>
		public static string GetParameterValueAsString_ExceptElementIdAsValueString(Parameter parameter)
		{
			if (parameter == null)
			{
				return null;
			}
			switch (parameter.StorageType)
			{
			case StorageType.Integer:
				return parameter.AsInteger().ToString();
			case StorageType.Double:
				return Math.Round(parameter.AsDouble(), 1).ToString();
			case StorageType.String:
				return parameter.AsString();
			case StorageType.ElementId:
				return parameter.AsValueString();
			default:
				return null;
			}
		}
		/// <summary>
		/// Returns the value boxed in its own type, int, double or string, with ElementId values
		/// given as their AsValueString text. GetAllParameterVariations_ByFilter uses it as the
		/// grouping and sort key. A missing value, including a null string, comes back as
		/// string.Empty.
		/// </summary>
		public static object GetParameterValueAsOriginalFormat_ExceptElementIdAsValueString(Parameter parameter)
		{
			object value = null;
			switch (parameter.StorageType)
			{
			case StorageType.Integer:
				value = parameter.AsInteger();
				break;
			case StorageType.Double:
				value = parameter.AsDouble();
				break;
			case StorageType.String:
				value = parameter.AsString();
				break;
			case StorageType.ElementId:
				value =  parameter.AsValueString();
				break;
			}
			if (value == null)
			{
				return string.Empty;
			}
			// ChangeType to the value's own runtime type returns an equal value of that same type,
			// so the boxed int, double or string passes through unchanged.
			return Convert.ChangeType(value, value.GetType());
		}
		/// <summary>
		/// Works like the previous method, except that ElementId values are returned as their
		/// integer id. The result is therefore always an int, a double or a string.
		/// </summary>
		public static object GetParameterValueAsOriginalFormat(Parameter parameter)
		{
			object value = null;
			switch (parameter.StorageType)
			{
			case StorageType.Integer:
				value = parameter.AsInteger();
				break;
			case StorageType.Double:
				value = parameter.AsDouble();
				break;
			case StorageType.String:
				value = parameter.AsString();
				break;
			case StorageType.ElementId:
				value = parameter.AsElementId().IntegerValue;
				break;
			}
			if (value == null)
			{
				return string.Empty;
			}
			return Convert.ChangeType(value, value.GetType());
		}
		private T ConvertToType<T>(object input)
		{
			return (T)Convert.ChangeType(input, typeof(T));
		}

		/// <summary>
		/// Finds a definition in a given list by the id strings that GetDefinitionId produces.
		/// Internal definitions are checked before external ones, and within each kind the first
		/// match in list order wins. A null list or an empty id gives null.
		/// </summary>
		public static Definition GetDefinitionByIdFromList(IEnumerable<Definition> definitions, string parameterId)
		{
			if (definitions != null && !string.IsNullOrEmpty(parameterId))
			{
				InternalDefinition internalDefinition;
				if ((internalDefinition = (from x in definitions.Where((Definition d) => d is InternalDefinition).Cast<InternalDefinition>()
				where x.Id.IntegerValue.ToString() == parameterId
				select x).FirstOrDefault<InternalDefinition>()) != null)
				{
					return internalDefinition;
				}
				ExternalDefinition externalDefinition;
				if ((externalDefinition = (from x in definitions.Where((Definition d) => d is ExternalDefinition).Cast<ExternalDefinition>()
				where x.GUID.ToString() == parameterId
				select x).FirstOrDefault<ExternalDefinition>()) != null)
				{
					return externalDefinition;
				}
			}
			return null;
		}

		/// <summary>
		/// Produces the id string used across this class: the integer id for internal definitions,
		/// such as "-1001", and the lowercase GUID text for external ones. Any other definition
		/// type, or null, gives an empty string.
		/// </summary>
		public static string GetDefinitionId(Definition definition)
		{
			InternalDefinition internalDefinition;
			if ((internalDefinition = (definition as InternalDefinition)) != null)
			{
				return internalDefinition.Id.IntegerValue.ToString();
			}
			ExternalDefinition externalDefinition;
			if ((externalDefinition = (definition as ExternalDefinition)) != null)
			{
				return externalDefinition.GUID.ToString();
			}
			return string.Empty;
		}

		/// <summary>
		/// Finds a parameter on one element by id string. For a shared parameter the GUID text is
		/// tried first and then the integer id, so either form of id finds it. Non-shared
		/// parameters are matched only by integer id. The first match in the element's parameter
		/// set is returned, or null if none matches.
		/// </summary>
		public static Parameter GetElementParameterById(Element element, string id)
		{
			ParameterSetIterator parameterSetIterator = element.Parameters.ForwardIterator();
			while (parameterSetIterator.MoveNext())
			{
				Parameter parameter = parameterSetIterator.Current as Parameter;
				if (parameter.IsShared)
				{
					if (parameter.GUID.ToString() == id)
					{
						return parameter;
					}
				}
				if (parameter.Id.IntegerValue.ToString() == id)
				{
					return parameter;
				}
			}
			return null;
		}

		/// <summary>
		/// Looks a parameter up by name on one element. A defined BuiltInParameter member name, or
		/// its numeric value, goes through get_Parameter. Any other text returns the first
		/// parameter with exactly that name, or null.
		/// </summary>
		public static Parameter GetElementParameterByName(Element element, string parameterName)
		{
			BuiltInParameter builtInParameter;
			if (Enum.TryParse<BuiltInParameter>(parameterName, out builtInParameter) && Enum.IsDefined(typeof(BuiltInParameter), builtInParameter))
			{
				return element.get_Parameter(builtInParameter);
			}
			return element.GetParameters(parameterName).FirstOrDefault<Parameter>();
		}
		/// <summary>
		/// Collects distinct built-in parameter definitions carried by instances in the given
		/// categories. It searches the host document and those linked documents whose names appear
		/// in documentNames. When categoryIds is null, nothing is collected and an empty list comes
		/// back. Results are grouped by definition name, keeping the first parameter's definition
		/// for each name, and the query is deferred until enumerated.
		/// </summary>
		public static IEnumerable<Definition> GetBuiltInParameters(List<string> documentNames, Document document, IEnumerable<ElementId> categoryIds)
		{
			List<Document> matchedDocuments = new List<Document>();
			List<Document> hostAndLinkedDocuments = new List<Document>
			{
				document
			};
			hostAndLinkedDocuments.AddRange(ElementCollector.LinkedDocuments(document));
			foreach (Document candidateDocument in hostAndLinkedDocuments)
			{
				if (documentNames.Contains(ElementCollector.GetDocumentName(candidateDocument)))
				{
					matchedDocuments.Add(candidateDocument);
				}
			}
			IEnumerable<Definition> definitions = new List<Definition>();
			if (categoryIds != null)
			{
				List<Parameter> parameters = new List<Parameter>();
				foreach (Document matchedDocument in matchedDocuments)
				{
					// FilterCategoryRule passes elements whose category is in the list. It is
					// wrapped in an ElementParameterFilter for the collector.
					FilterCategoryRule evaluator = new FilterCategoryRule(categoryIds.ToList<ElementId>());
					List<Parameter> parametersFromDocument = ParameterCollector.GetParametersFromDocument(matchedDocument, evaluator);
					parameters.AddRange(parametersFromDocument);
				}
				definitions = from x in parameters
				group x by x.Definition.Name into g
				select g.FirstOrDefault<Parameter>().Definition;
			}
			return definitions;
		}

		/// <summary>
		/// Collects instances, assembly instances and spatial elements that pass the category rule,
		/// and returns the built-in parameters found on them. An empty collector short-circuits to
		/// an empty list.
		/// </summary>
		private static List<Parameter> GetParametersFromDocument(Document document, FilterCategoryRule evaluator)
		{
			List<Type> instanceClasses = new List<Type>
			{
				typeof(FamilyInstance),
				typeof(AssemblyInstance),
				typeof(SpatialElement)
			};
			FilteredElementCollector filteredElementCollector = ElementCollector.ByClasses(document, instanceClasses).WherePasses(new ElementParameterFilter(evaluator));
			if (filteredElementCollector.Count<Element>() == 0)
			{
				return new List<Parameter>();
			}
			return ParameterCollector.GetInstanceParametersFromInstances(document, evaluator, filteredElementCollector);
		}

		/// <summary>
		/// Probes every BuiltInParameter value against a sample of elements. One element is taken
		/// per pair of runtime type and category name; for example, two FamilyInstance doors and
		/// one FamilyInstance window give two samples. A built-in parameter that has a value on a
		/// sample is recorded and removed from the remaining set, so later samples do not check it
		/// again. The scan stops once no built-in parameters remain.
		/// </summary>
		private static List<Parameter> GetInstanceParametersFromInstances(Document document, FilterCategoryRule evaluator, IEnumerable<Element> elements)
		{
			Array values = Enum.GetValues(typeof(BuiltInParameter));
			List<BuiltInParameter> remainingBips = new List<BuiltInParameter>();
			foreach (object value in values)
			{
				BuiltInParameter item = (BuiltInParameter)value;
				remainingBips.Add(item);
			}
			List<Parameter> foundParameters = new List<Parameter>();
			IEnumerable<Element> sampledElements = (from x in elements
			group x by x.GetType()).SelectMany((IGrouping<Type, Element> x) => from y in x
			group y by y.Category.Name).Select((IGrouping<string, Element> x) => x.FirstOrDefault<Element>());
			foreach (Element element in sampledElements)
			{
				// Removals are collected here and applied after the inner loop, because
				// remainingBips cannot be modified while it is being enumerated. Parameters that
				// are present but have no value stay in the set, so a later sample can still
				// supply them.
				List<BuiltInParameter> checkedBips = new List<BuiltInParameter>();
				foreach (BuiltInParameter builtInParameter in remainingBips)
				{
					Parameter parameter = element.get_Parameter(builtInParameter);
					if (parameter != null)
					{
						if (parameter.HasValue)
						{
							foundParameters.Add(parameter);
							checkedBips.Add(builtInParameter);
						}
					}
				}
				remainingBips.RemoveAll((BuiltInParameter x) => checkedBips.Any((BuiltInParameter y) => y == x));
				if (remainingBips.Count == 0)
				{
					break;
				}
			}
			return foundParameters;
		}

		/// <summary>
		/// Parses an integer id string into an ElementId. GUID text, or any other non-integer text,
		/// gives null.
		/// </summary>
		public static ElementId GetParameterElementId(Document document, string parameterId)
		{
			int value;
			if (int.TryParse(parameterId, out value))
			{
				return new ElementId(value);
			}
			return null;
		}
		/// <summary>
		/// Lists the distinct values a parameter takes across the elements that pass the filters in
		/// each document. If no filter names a parameter, an empty collection is returned at once.
		/// Otherwise the definition is resolved per document from parameterId, parameters that have
		/// a value are gathered, one is kept per distinct value key, and the result is ordered by
		/// that key. For example, values "B", "A" and "B" give two parameters, for "A" and then
		/// "B".
		/// </summary>
		public static IEnumerable<object> GetAllParameterVariations_ByFilter(IEnumerable<Filter> filters, IEnumerable<Document> documents, string parameterId)
		{
			List<Filter> namedFilters = filters.Where((Filter x) => !string.IsNullOrEmpty(x.ParameterName)).ToList<Filter>();
			if (namedFilters.Count<Filter>() == 0)
			{
				return new ObservableCollection<string>();
			}

			List<Parameter> parameters = new List<Parameter>();
			foreach (Document document in documents)
			{
				// Every filter is passed here, including those without a parameter name. The name
				// check above only decides whether to run at all.
				ElementFilter elementFilter = FilterUtils.FiltersToElementFilter(document, filters, null);
				FilteredElementCollector filteredElementCollector = new FilteredElementCollector(document).WherePasses(elementFilter);
				// Resolved inside the loop because each document has its own bindings. A document
				// where the id resolves to nothing adds no parameters.
				Definition definition = GetDefinitionById(document, parameterId);
				if (definition != null)
				{
					IEnumerable<Parameter> parametersWithValue = from x in filteredElementCollector
					where x.get_Parameter(definition) != null
					select x.get_Parameter(definition) into x
					where x.HasValue
					select x;
					parameters.AddRange(parametersWithValue);
				}
			}
			// The key comes from GetParameterValueAsOriginalFormat_ExceptElementIdAsValueString.
			// ElementId parameters are therefore told apart by their display text, and doubles by
			// their full unrounded value. The query is deferred and runs when the caller
			// enumerates it.
			IOrderedEnumerable<Parameter> distinctByValue = from x in parameters
			group x by GetParameterValueAsOriginalFormat_ExceptElementIdAsValueString(x) into g
			select g.FirstOrDefault<Parameter>() into x
			orderby GetParameterValueAsOriginalFormat_ExceptElementIdAsValueString(x)
			select x;
			return distinctByValue;
		}
	}
}
