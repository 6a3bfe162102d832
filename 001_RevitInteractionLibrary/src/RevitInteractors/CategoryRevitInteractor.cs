/*
 * Lists categories from one or more documents. It returns either one category picked by integer id
 * or by name, or all categories filtered by category type and, optionally, by having at least one
 * non-type element. Results are converted with RvtToCwConverter into one list. An id lookup
 * searches only the first document, and a name lookup stops at the first document that has the
 * name.
 */
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;

using RevitInteractionContracts.Enums;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class CategoryRevitInteractor : RevitInteractorBase, ICategoryRevitInteractor
    {
        public IEnumerable<CW_Category> Get(IEnumerable<string> documentTitles,
                                                    string idOrName,
                                                    bool mustContainElements,
                                                    IEnumerable<CW_CategoryType> categoryTypes)
        {
            var categories = new List<CW_Category>();

            foreach (var title in documentTitles)
            {
                var document = GetDocument(title);

                // With an integer, the first document's categories are scanned for that id, and
                // the outer break ends the document loop whether or not one matched.
                if (int.TryParse(idOrName, out var id))
                {
                    foreach (Category category in document.Settings.Categories)
                    {
                        if (category.Id.IntegerValue == id)
                        {
                            var resultCategory = RvtToCwConverter.SetCategoryData(new CW_Category(), category);
                            categories.Add(resultCategory);
                            break;
                        }
                    }
                    break;
                }
                else
                {
                    // Any idOrName other than the empty string is looked up as a name; a hit ends
                    // the search across documents, and a miss moves on to the next document.
                    if (idOrName != string.Empty)
                    {
                        if (document.Settings.Categories[idOrName] is Category category)
                        {
                            var resultCategory = RvtToCwConverter.SetCategoryData(new CW_Category(), category);
                            categories.Add(resultCategory);
                            break;
                        }
                        continue;
                    }

                    foreach (Category category in document.Settings.Categories)
                    {
                        // Types are compared as integers between the contract enum and Revit's
                        // CategoryType. A category of an unlisted type is still kept if a category
                        // of the same name is already in the result, for example from an earlier
                        // document.
                        if (categoryTypes != null && !categoryTypes.Any(x => (int)x == (int)category.CategoryType) 
                            && !categories.Any(x => x.Name == category.Name))
                        {
                            continue;
                        }
                        if (mustContainElements)
                        {
                            // Only instances count: WhereElementIsNotElementType excludes types,
                            // and Any() stops at the first match.
                            var filterCategoryRule = new FilterCategoryRule(new List<ElementId>() { category.Id });
                            var parameterFilter = new ElementParameterFilter(filterCategoryRule);

                            var elementCollector = new FilteredElementCollector(document).
                                                WherePasses(parameterFilter).
                                                WhereElementIsNotElementType();

                            if (elementCollector.Any())
                            {
                                var resultCategory = RvtToCwConverter.SetCategoryData(new CW_Category(), category);
                                categories.Add(resultCategory);
                            }
                        }
                        else
                        {
                            // Nothing is deduplicated, so with several documents a shared category
                            // appears once per document.
                            var resultCategory = RvtToCwConverter.SetCategoryData(
                                new CW_Category(), category);
                            categories.Add(resultCategory);
                        }
                    }
                }

            }

            return categories;
        }
    }
}
