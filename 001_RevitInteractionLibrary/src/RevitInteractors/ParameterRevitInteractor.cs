/*
 * Reads and writes Revit element parameters for callers that name documents by title, elements by
 * integer id or unique id text, and parameters by name, integer id or GUID text, turning Revit
 * Parameter objects into CW_Parameter records through RvtToCwConverter. Each lookup resolves a
 * Document with the inherited GetDocument, finds an element, picks a parameter through Revit calls
 * or ParameterCollector helpers, and returns null or an empty list when nothing is found.
 * GetParameterVariations builds a parameter-value filter, optionally narrowed by category, and
 * returns one record per distinct value. Writes go to the document GetDocument returns for an
 * empty title, each inside its own Transaction, and the batch methods loop over the single-item
 * ones, so every request that reaches a write gets a separate transaction.
 */
using RevitInteractionContracts.Response;
using RevitInteractionContracts.Requests;
using System;
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class ParameterRevitInteractor : RevitInteractorBase, IParameterRevitInteractor
    {
        /// <summary>
        /// Returns null, not an empty list, when elementId is null, empty or resolves to no
        /// element. int.TryParse gives false for null, so null falls through both branches.
        /// </summary>
        public IEnumerable<CW_Parameter>? GetElementParameters(string? documentTitle, string? elementId)
        {
            var document = GetDocument(documentTitle);

            Element? element = null;
            // A numeric id is an element id; other non-empty text is a unique id.
            var intAsString = int.TryParse(elementId, out var intId);

            if (intAsString)
            {
                // Integer text such as "12345" is read as an ElementId and uses the ElementId
                // overload of GetElement.
                element = document.GetElement(new ElementId(intId));
            }
            else if (!string.IsNullOrEmpty(elementId))
            {
                element = document.GetElement(elementId);
            }

            // The element's whole ParameterSet is converted, so instance parameters are returned
            // and parameters that exist only on the element's type are not.
            return element != null ? RvtToCwConverter.CreateCwParameterListData(element.Parameters) : null;
        }

        public CW_Parameter? GetParameter(string? documentTitle, string? ownerUniqueId, CW_Definition cwDefinition)
        {
            var document = GetDocument(documentTitle);
            // Unlike the other lookups here, a document that cannot be resolved gives null instead
            // of reaching GetElement.
            if (document != null)
            {
                var ownerElement = document.GetElement(ownerUniqueId);
                // Several parameters can share a name; the first whose ids match the definition is
                // returned. An owner that is not in the document has none.
                var parameters = ownerElement?.GetParameters(cwDefinition.Name) ?? new List<Parameter>();

                foreach (var param in parameters)
                {
                    // The name lookup alone is not enough, so
                    // ParameterCollector.CheckIfParameterIdsMatch is asked whether the parameter's
                    // ids agree with the definition's. The loop stops at the first such parameter.
                    if (ParameterCollector.CheckIfParameterIdsMatch(cwDefinition, param))
                    {
                        return RvtToCwConverter.SetParameterData(new CW_Parameter(), param);
                    }
                }
            }

            return null;
        }

        /// <summary>
        /// No element is involved: the name is resolved at document level, either as a
        /// BuiltInParameter or through a definition found by ParameterCollector, and the parameter
        /// found for it is converted.
        /// </summary>
        public CW_Parameter? GetParameter(string? documentTitle, string parameterName)
        {
            var document = GetDocument(documentTitle);

            Parameter? param = null;
            // Enum.TryParse accepts both member names and any integer text. IsDefined rejects
            // integer text that names no member, so such text is looked up as a definition name
            // instead.
            if (Enum.TryParse(parameterName, out BuiltInParameter builtInParameter) && Enum.IsDefined(typeof(BuiltInParameter), builtInParameter))
            {
                param = ParameterCollector.GetBuiltInParameter(document, builtInParameter);
            }
            else
            {
                var definition = ParameterCollector.GetDefinitionByName(document, parameterName);
                if (definition != null)
                {
                    param = ParameterCollector.GetParameterByDefinition(document, definition);
                }
            }

            return param != null ? RvtToCwConverter.SetParameterData(new CW_Parameter(), param) : null;
        }

        /// <summary>
        /// The name is tried in order as an integer parameter id, as a GUID, then as a parameter
        /// name. For example, "123" that matches no parameter id is then looked up as a parameter
        /// literally named "123".
        /// </summary>
        public CW_Parameter? GetParameter(string? documentTitle, string? ownerUniqueId, string name)
        {
            var document = GetDocument(documentTitle);

            var ownerElement = document.GetElement(ownerUniqueId);
            if (ownerElement == null)
            {
                return null;
            }

            Parameter? paramToReturn = null;

            if (int.TryParse(name, out var parameterId))
            {
                // There is no break, so if several parameters carried the same id, the last one in
                // the set's iteration order would be kept.
                foreach (Parameter parameter in ownerElement.Parameters)
                {
                    if (parameter.Id.IntegerValue == parameterId)
                    {
                        paramToReturn = parameter;
                    }
                }
            }

            // Text cannot parse as both an int and a GUID, so at most one of these two loops can
            // set paramToReturn.
            if (Guid.TryParse(name, out var guid))
            {
                foreach (Parameter param in ownerElement.Parameters)
                {
                    if (param.GUID == guid)
                    {
                        paramToReturn = param;
                    }
                }
            }

            // fall back to a lookup by name
            paramToReturn ??= ownerElement.GetParameters(name).FirstOrDefault();

            if (paramToReturn != null)
            {
                var parameter = RvtToCwConverter.SetParameterData(new CW_Parameter(), paramToReturn);
                return parameter;
            }

            return null;
        }

        /// <summary>
        /// categoryNames null means no category restriction, while an empty sequence returns an
        /// empty list straight away, before the document is even resolved.
        /// </summary>
        public IEnumerable<CW_Parameter>? GetParameterVariations(string? documentTitle, int parameterId, IEnumerable<string>? categoryNames)
        {
            if (categoryNames != null && categoryNames.Count() == 0)
            {
                return new List<CW_Parameter>();
            }

            var document = GetDocument(documentTitle);

            // The parameter's storage type decides both which filter rule is built and how each
            // element's value is read in the loop below. None ends the method with an empty list.
            StorageType storageType = StorageType.None;
            //Built In or User Parameter
            if (Enum.TryParse(parameterId.ToString(), out BuiltInParameter builtInParameter) && Enum.IsDefined(typeof(BuiltInParameter), builtInParameter))
            {
                // get_TypeOfStorage answers for a BuiltInParameter without needing any element
                // that carries it.
                storageType = document.get_TypeOfStorage(builtInParameter);
            }
            else
            {
                // A shared parameter's definition may be known by its GUID only.
                var revitDefinition = ParameterCollector.GetDefinitionById(document, parameterId.ToString())
                    ?? ParameterCollector.GetDefinitionById(document, (document.GetElement(new ElementId(parameterId)) as SharedParameterElement)?.GuidValue.ToString());
                // No definition for either the integer id or the shared parameter's GUID gives an
                // empty list. A definition with no parameter instance to read the storage type
                // from gives null.
                if (revitDefinition == null)
                {
                    return new List<CW_Parameter>();
                }

                var revitParam = ParameterCollector.GetParameterByDefinition(document, revitDefinition);
                if (revitParam == null)
                {
                    return null;
                }

                storageType = revitParam.StorageType;
            }

            if (storageType == StorageType.None)
            {
                return new List<CW_Parameter>();
            }

            //Create the filter based on the data type
            var provider = new ParameterValueProvider(new ElementId(parameterId));
            // Each rule tests equality with zero, or with the empty string for string storage. An
            // ElementId value is compared as its integer, so a zero id is the rule's target.
            FilterRule? paramRule = null;
            if (storageType == StorageType.Integer || storageType == StorageType.Double || storageType == StorageType.ElementId)
            {
                var numericEvaluator = new FilterNumericEquals();
                switch (storageType)
                {
                    case StorageType.Integer:
                        paramRule = new FilterIntegerRule(provider, numericEvaluator, 0);
                        break;
                    case StorageType.Double:
                        // The last argument is the tolerance: a double within 0.000001 of 0 counts
                        // as equal to 0.
                        paramRule = new FilterDoubleRule(provider, numericEvaluator, 0, 0.000001);
                        break;
                    case StorageType.ElementId:
                        paramRule = new FilterIntegerRule(provider, numericEvaluator, 0);
                        break;
                }
            }
            else
            {
                // Any storage type other than Integer, Double or ElementId gets a string rule.
                // Only None is excluded above.
                var stringEval = new FilterStringEquals();
                paramRule = new FilterStringRule(provider, stringEval, string.Empty, false);
            }

            // Passing true inverts the rule, so the collector keeps the elements the equality rule
            // rejects, which leaves values other than 0 or the empty string.
            var paramFilter = new ElementParameterFilter(paramRule, true);
            var collector = new FilteredElementCollector(document).WherePasses(paramFilter);

            List<ElementFilter> categoryFilters = new ();

            if (categoryNames != null)
            {
                // Names are matched against the document's category names. Names with no category
                // are skipped, so ["Walls", "Unknown"] filters to Walls alone, while ["Unknown"]
                // adds no category filter and leaves all categories in.
                foreach (string? id in categoryNames)
                {
                    var category = document.Settings.Categories[id];
                    if (category != null)
                    {
                        categoryFilters.Add(new ElementCategoryFilter(category.Id));
                    }
                }
            }

            if (categoryFilters.Count > 0)
            {
                // The category filters are OR-ed together, then AND-ed with the parameter filter
                // by chaining WherePasses.
                var categoryFilter = new LogicalOrFilter(categoryFilters);
                collector = collector.WherePasses(categoryFilter);
            }

            Element? element = null;
            if (collector.Any())
            {
                element = collector.FirstElement();
            }
            else
            {
                // An empty collector returns an empty list rather than null.
                return new List<CW_Parameter>();
            }

            var cwParameter = new CW_Parameter();
            //Get the parameter definition data
            if (collector.Any())
            {
                // Definition, GUID, read-only and shared flags are taken from the first element's
                // parameter with this id and copied into every result. If no parameter on that
                // element has the id, the defaults of a new CW_Parameter are copied instead.
                var firstElement = collector.First();
                foreach (Parameter p in firstElement.Parameters)
                {
                    if (p.Id.IntegerValue == parameterId)
                    {
                        cwParameter = RvtToCwConverter.SetParameterData(cwParameter, p);
                        break;
                    }
                }
            }

            List<CW_Parameter> parameters = new ();
            // Results are de-duplicated by their Value text, and the first element found with each
            // value becomes that record's OwnerId. For example, three walls holding "A", "B", "A"
            // give two records, owned by the first and second wall.
            foreach (Element current in collector)
            {
                // A fresh provider is created per element. The Is...ValueSupported checks skip
                // elements whose parameter cannot be read in the expected storage form.
                var newProvider = new ParameterValueProvider(new ElementId(parameterId));
                switch (storageType)
                {
                    case StorageType.Integer:
                        if (newProvider.IsIntegerValueSupported(current))
                        {
                            string paramIntValue = newProvider.GetIntegerValue(current).ToString();
                            if (!parameters.Any(x => x.Value == paramIntValue))
                            {
                                parameters.Add(
                                    new CW_Parameter
                                    {
                                        Definition = cwParameter.Definition,
                                        GUID = cwParameter.GUID,
                                        HasValue = true,
                                        HumanReadableValue = paramIntValue,
                                        Value = paramIntValue,
                                        Id = new CW_ElementId(parameterId),
                                        IsReadOnly = cwParameter.IsReadOnly,
                                        IsShared = cwParameter.IsShared,
                                        OwnerId = current.UniqueId,
                                        StorageType = CW_StorageType.Integer
                                    });
                            }
                        }
                        break;
                    case StorageType.Double:
                        if (newProvider.IsDoubleValueSupported(current))
                        {
                            // The double is turned into text with the default ToString, so both
                            // the de-duplication and the returned Value depend on that formatting.
                            string paramDoubleValue = newProvider.GetDoubleValue(current).ToString();
                            if (!parameters.Any(x => x.Value == paramDoubleValue))
                            {
                                parameters.Add(
                                    new CW_Parameter
                                    {
                                        Definition = cwParameter.Definition,
                                        GUID = cwParameter.GUID,
                                        HasValue = true,
                                        HumanReadableValue = paramDoubleValue,
                                        Value = paramDoubleValue,
                                        Id = new CW_ElementId(parameterId),
                                        IsReadOnly = cwParameter.IsReadOnly,
                                        IsShared = cwParameter.IsShared,
                                        OwnerId = current.UniqueId,
                                        StorageType = CW_StorageType.Double
                                    });
                            }
                        }

                        break;
                    // Storage types outside these four cases add nothing to the result.
                    case StorageType.String:
                        if (newProvider.IsStringValueSupported(current))
                        {
                            string paramStringValue = newProvider.GetStringValue(current);
                            if (!parameters.Any(x => x.Value == paramStringValue))
                            {
                                parameters.Add(
                                    new CW_Parameter
                                    {
                                        Definition = cwParameter.Definition,
                                        GUID = cwParameter.GUID,
                                        HasValue = true,
                                        HumanReadableValue = paramStringValue,
                                        Value = paramStringValue,
                                        Id = new CW_ElementId(parameterId),
                                        IsReadOnly = cwParameter.IsReadOnly,
                                        IsShared = cwParameter.IsShared,
                                        OwnerId = current.UniqueId,
                                        StorageType = CW_StorageType.String
                                    });
                            }
                        }

                        break;
                    case StorageType.ElementId:

                        if (newProvider.IsElementIdValueSupported(current))
                        {
                            var paramElementIdValue = newProvider.GetElementIdValue(current);
                            // ElementId values are de-duplicated by their integer id text.
                            // HumanReadableValue is the referenced element's name, or null when
                            // the id resolves to no element.
                            if (!parameters.Any(x => x.Value == paramElementIdValue.IntegerValue.ToString()))
                            {
                                parameters.Add(
                                    new CW_Parameter
                                    {
                                        Definition = cwParameter.Definition,
                                        GUID = cwParameter.GUID,
                                        HasValue = true,
                                        HumanReadableValue = document.GetElement(paramElementIdValue)?.Name,
                                        Value = paramElementIdValue.IntegerValue.ToString(),
                                        Id = new CW_ElementId(parameterId),
                                        IsReadOnly = cwParameter.IsReadOnly,
                                        IsShared = cwParameter.IsShared,
                                        OwnerId = current.UniqueId,
                                        StorageType = CW_StorageType.ElementId
                                    });
                            }
                        }

                        break;
                }
            }

            return parameters;
        }

        /// <summary>
        /// The source element is looked up in the document titled fromElementDocumentTitle, while
        /// the target is always looked up, and written, in the document returned for an empty
        /// title. Nothing happens unless both elements and both parameters are found.
        /// </summary>
        public void ParameterCopy(string fromElementDocumentTitle, string fromElementUniqueId, string fromParameterName, string toElementUniqueId, string toParameterName)
        {
            var fromDocument = GetDocument(fromElementDocumentTitle);
            var fromElement = fromDocument.GetElement(fromElementUniqueId);

            var toDocument = GetDocument(string.Empty);
            var toElement = toDocument.GetElement(toElementUniqueId);

            if ((fromElement != null) && (toElement != null))
            {
                // get parameter from element
                var fromParameter = ParameterCollector.GetElementParameterByName(fromElement, fromParameterName);

                var toParameter = ParameterCollector.GetElementParameterByName(toElement, toParameterName);

                // When cannot find parameter by name in IsNonNativeViewSpecific, try to get from type element (actually from Revit UI behaviour)
                if ((fromParameter == null) || (!fromParameter.HasValue))
                {
                    var fromTypeId = fromElement.GetTypeId();
                    // GetTypeId of an element without a type gives an id that resolves to no
                    // element. fromElement is then null and fromParameter keeps its earlier value.
                    fromElement = fromDocument.GetElement(fromTypeId);
                    if (fromElement != null)
                    {
                        fromParameter = ParameterCollector.GetElementParameterByName(fromElement, fromParameterName);
                    }
                }

                if (toParameter == null)
                {
                    var toTypeId = toElement.GetTypeId();
                    toElement = toDocument.GetElement(toTypeId);
                    if (toElement != null)
                    {
                        toParameter = ParameterCollector.GetElementParameterByName(toElement, toParameterName);
                    }
                }

                if ((fromParameter != null) && (toParameter != null))
                {
                    // The transaction belongs to the target document because that is the only one
                    // modified.
                    using (var transaction = new Transaction(toDocument, "Parameter copy"))
                    {
                        if (transaction.Start() == TransactionStatus.Started)
                        {
                            // ParameterCollector.GetParameterValueAsOriginalFormat provides the
                            // values compared below and, for the source, the value that is
                            // written.
                            var fromObject = ParameterCollector.GetParameterValueAsOriginalFormat(fromParameter);
                            var toObject = ParameterCollector.GetParameterValueAsOriginalFormat(toParameter);

                            // need to set just when it's changed, otherwise user will get dialog box "Value will be changed for all views, proceed?"
                            if (fromObject != toObject)
                            {
                                if (fromParameter.StorageType == toParameter.StorageType)
                                {
                                    // The dynamic cast picks the Set overload that matches the
                                    // runtime type of fromObject when both parameters store the
                                    // same kind of value.
                                    toParameter.Set((dynamic)fromObject);
                                }

                                // Values are converted through their text form to the target's
                                // storage type. For example, a source string "12" sets an Integer
                                // target to 12, while "abc" leaves it unchanged because TryParse
                                // fails. An integer source text also becomes an ElementId.
                                switch (toParameter.StorageType)
                                {
                                    case StorageType.Integer:
                                        if (int.TryParse(fromObject.ToString(), out int fromIntObject))
                                        {
                                            toParameter.Set(fromIntObject);
                                        }
                                        break;
                                    case StorageType.Double:
                                        if (double.TryParse(fromObject.ToString(), out double dblIntObject))
                                        {
                                            toParameter.Set(dblIntObject);
                                        }
                                        break;
                                    case StorageType.String:
                                        toParameter.Set(fromObject.ToString());
                                        break;
                                    case StorageType.ElementId:
                                        if (int.TryParse(fromObject.ToString(), out int idAsInt))
                                        {
                                            toParameter.Set(new ElementId(idAsInt));
                                        }
                                        break;
                                }
                            }
                        }

                        transaction.Commit();
                    }
                }
            }
        }

        /// <summary>
        /// Writes to the document returned for an empty title. elementId is passed to the string
        /// GetElement overload, which takes a unique id, and the result is used without a null
        /// check, so the element must exist. Only the first parameter with the given name is
        /// considered.
        /// </summary>
        public void SetParameter(string parameterName, string elementId, string value)
        {
            var document = GetDocument(string.Empty);
            var element = document.GetElement(elementId);
            var parameter = element.GetParameters(parameterName).FirstOrDefault();

            if (parameter != null)
            {
                using (var transaction = new Transaction(document, "Set parameter \"" + parameter.Definition.Name + "\""))
                {
                    if (transaction.Start() == TransactionStatus.Started)
                    {
                        switch (parameter.StorageType)
                        {
                            case StorageType.Integer:
                                // Integer text that differs from the current value is written.
                                // Non-numeric text leaves the value alone, while null resets it to
                                // 0. For example, "abc" changes nothing, and null turns 5 into 0.
                                if (int.TryParse(value, out int intValue))
                                {
                                    if (parameter.AsInteger() != intValue)
                                    {
                                        parameter.Set(intValue);
                                    }
                                }
                                else
                                {
                                    if ((value == null) && (parameter.AsInteger() != 0))
                                    {
                                        parameter.Set(0);
                                    }
                                }

                                break;
                            case StorageType.Double:
                                // Doubles follow the same rule as integers: parseable text is
                                // written if different, null resets to 0.0, and other text is
                                // ignored. Parsing uses the current culture.
                                if (double.TryParse(value, out double doubleValue))
                                {
                                    if (parameter.AsDouble() != doubleValue)
                                    {
                                        parameter.Set(doubleValue);
                                    }
                                }
                                else
                                {
                                    if ((value == null) && (parameter.AsDouble() != 0.0))
                                    {
                                        parameter.Set(0.0);
                                    }
                                }

                                break;
                            case StorageType.String:
                                // Both null and the empty string clear the value, and the clear
                                // happens only if the parameter currently holds non-empty text.
                                if (string.IsNullOrEmpty(value))
                                {
                                    if (!string.IsNullOrEmpty(parameter.AsString()))
                                    {
                                        parameter.Set(string.Empty);
                                    }
                                }
                                else if (parameter.AsString() != value)
                                {
                                    parameter.Set(value);
                                }

                                break;
                            case StorageType.ElementId:
                                // Text that is not an integer, including null, leaves an ElementId
                                // parameter unchanged. There is no way through this method to
                                // clear it.
                                if (int.TryParse(value, out int idAsInt))
                                {
                                    var elementIdOfParameter = new ElementId(idAsInt);
                                    if (parameter.AsElementId() != elementIdOfParameter)
                                    {
                                        parameter.Set(elementIdOfParameter);
                                    }
                                }

                                break;
                        }
                    }

                    transaction.Commit();
                }
            }
        }

        /// <summary>
        /// Reads from the document returned for an empty title. Integer text is used directly as
        /// the symbol's ElementId, while other text must resolve to a FamilySymbol by unique id,
        /// and anything else gives an empty list.
        /// </summary>
        public IEnumerable<CW_Parameter> GetSymbolInstanceParameters(string? documentTitle, string symbolId)
        {
            var document = GetDocument(string.Empty);

            // Get given symbol element
            ElementId? symbolElementId = null;
            if (int.TryParse(symbolId, out int idAsInt))
            {
                symbolElementId = new ElementId(idAsInt);
            }
            else
            {
                if (document.GetElement(symbolId) is FamilySymbol symbol)
                {
                    symbolElementId = symbol.Id;
                }
            }

            if (symbolElementId != null)
            {
                // Get element symbol instances by the symbol id
                var collector = new FilteredElementCollector(document).WherePasses(new FamilyInstanceFilter(document, symbolElementId));
                if (collector.Any())
                {
                    // It's enough to get parameters from first found instance, see Revit API help
                    var firstElement = collector.FirstElement();
                    // Only a FamilyInstance's parameters are returned. Any other kind of first
                    // element gives the empty list below.
                    if (firstElement is FamilyInstance element)
                    {
                        return RvtToCwConverter.CreateCwParameterListData(element.Parameters);
                    }
                }
            }

            return new List<CW_Parameter>();
        }

        /// <summary>
        /// The id as text, as the services send it: an integer (built-in or project parameter id)
        /// goes to the int form, and so does a GUID, as the id of its shared parameter's element.
        /// Other text, or a GUID that no shared parameter of the document has, gives an empty list.
        /// </summary>
        public IEnumerable<CW_Parameter>? GetParameterVariations(string? documentTitle, string id, IEnumerable<string>? categoryNames)
        {
            // A GUID is replaced by the integer id of the document's SharedParameterElement with
            // that GUID. When there is none, the GUID text stays and fails the int parse, giving
            // the empty list.
            if (Guid.TryParse(id, out var guid))
                id = SharedParameterElement.Lookup(GetDocument(documentTitle), guid)?.Id.IntegerValue.ToString() ?? id;
            return int.TryParse(id, out int parameterId)
                ? GetParameterVariations(documentTitle, parameterId, categoryNames)
                : new List<CW_Parameter>();
        }

        /// <summary>
        /// Each request is copied separately, in order, with its own transaction. A request whose
        /// elements or parameters cannot be found is skipped silently.
        /// </summary>
        public void ParameterCopy(IEnumerable<CopyParameterRequest> requests)
        {
            foreach (var r in requests)
            {
                ParameterCopy(r.FromElementDocumentTitle, r.FromElementUniqueId, r.FromParameterName, r.ToElementUniqueId, r.ToParameterName);
            }
        }

        /// <summary>
        /// Sets each value on the active document's element (element id or unique id). The parameter
        /// is found as GetParameter finds it: by integer id, by GUID, else by name. The response
        /// carries the value read back and whether it now equals the requested one.
        /// </summary>
        public IEnumerable<SetParameterResponse> SetParameters(IEnumerable<SetParameterRequest> requests)
        {
            var document = GetDocument(string.Empty);
            var responses = new List<SetParameterResponse>();
            foreach (var request in requests)
            {
                var element = GetElement(document, request.ElementId);
                Parameter? parameter = null;
                if (element != null)
                {
                    foreach (Parameter p in element.Parameters)
                    {
                        // There is no break, so the last parameter in the set whose integer id or
                        // GUID matches the request is kept. The name lookup runs only when neither
                        // kind of id matched.
                        if ((int.TryParse(request.ParameterId, out var intId) && p.Id.IntegerValue == intId)
                            || (Guid.TryParse(request.ParameterId, out var guid) && p.GUID == guid))
                        {
                            parameter = p;
                        }
                    }
                    parameter ??= element.GetParameters(request.ParameterId).FirstOrDefault();
                }

                if (parameter != null && !parameter.IsReadOnly)
                {
                    // SetParameter looks the parameter up again by its definition name and element
                    // unique id, taking the first parameter with that name. The value is converted
                    // there according to the storage type.
                    SetParameter(parameter.Definition.Name, element!.UniqueId, request.Value);
                }

                // The value is always read back, even for read-only parameters that were not
                // written. A read-only parameter therefore reports success only if its current
                // value already equals the request.
                var value = parameter != null ? ParameterCollector.GetParameterValueAsString(parameter) : null;
                responses.Add(new SetParameterResponse
                {
                    ElementId = request.ElementId,
                    ParameterId = request.ParameterId,
                    Value = value,
                    Success = parameter != null && value == request.Value
                });
            }

            return responses;
        }

        /// <summary>
        /// The two enums are matched by member name, so a CW_BuiltInParameter with no same-named
        /// BuiltInParameter gives None.
        /// </summary>
        public CW_StorageType GetBuiltInParameterStorageType(CW_BuiltInParameter builtInParameter)
        {
            var document = GetDocument(string.Empty);
            if (Enum.TryParse(builtInParameter.ToString(), out BuiltInParameter bltInParameter) && Enum.IsDefined(typeof(BuiltInParameter), bltInParameter))
            {
                var storageType = document.get_TypeOfStorage(bltInParameter);
                // The storage type is converted through its integer value, so this relies on
                // CW_StorageType numbering its members as StorageType does.
                return (CW_StorageType)Enum.ToObject(typeof(CW_StorageType), (int)storageType);
            }

            return CW_StorageType.None;
        }
    }
}
