/*
 * Reads the levels of a Revit document as full or light models and maps an element's level onto a
 * level of the document GetDocument gives for an empty title. Get and GetLight share one pattern:
 * an empty id lists every level, an integer id or unique id finds one level, and anything that is
 * not a level gives an empty list. GetElementLevelId feeds GetElementLevelInCurrentDocumentLight,
 * which passes the id to GetMatching. GetMatching finds the counterpart level by name, then by
 * elevation, then by the nearest level below.
 */
using System;
using System.Collections.Generic;
using System.Linq;

using Autodesk.Revit.DB;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionContracts.LightModels;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class LevelRevitInteractor : RevitInteractorBase, ILevelRevitInteractor
    {
        /// <summary>
        /// Returns full level models. The list holds every level, one level, or none.
        /// </summary>
        public IEnumerable<CW_Level> Get(string documentTitle, string levelId)
        {
                var document = GetDocument(documentTitle);

                var cwLevels = new List<CW_Level>();

                if (string.IsNullOrEmpty(levelId))
                {
                    var levels = new FilteredElementCollector(document).WherePasses(new ElementClassFilter(typeof(Level))).Cast<Level>();

                    foreach (Level level in levels)
                    {
                        var cwlevel = RvtToCwConverter.SetLevelData(new CW_Level(), level);
                        cwLevels.Add(cwlevel);
                    }
                }
                else
                {
                    int intId;
                    // Integer text is read as an element id and any other text as a unique id. An
                    // element that is not a Level adds nothing to the list.
                    bool isNumericId = int.TryParse(levelId, out intId);
                    if (isNumericId)
                    {
                        ElementId itemId = new ElementId(intId);
                        var level = document.GetElement(itemId) as Level;
                        if (level != null)
                        {
                            var cwlevel = RvtToCwConverter.SetLevelData(new CW_Level(), level);
                            cwLevels.Add(cwlevel); 
                        }
                    }
                    else
                    {
                        var level = document.GetElement(levelId) as Level;
                        if (level != null)
                        {
                            var cwlevel = RvtToCwConverter.SetLevelData(new CW_Level(), level);
                            cwLevels.Add(cwlevel);
                        }
                    }
                }
                return cwLevels;
             
        }

        /// <summary>
        /// Uses the same lookup as Get but builds light models.
        /// </summary>
        public IEnumerable<CW_LevelLight> GetLight(string documentTitle, string id)
        {
                var document = GetDocument(documentTitle);

                var cwLevels = new List<CW_LevelLight>();

                if (string.IsNullOrEmpty(id))
                {
                    var levels = new FilteredElementCollector(document).WherePasses(new ElementClassFilter(typeof(Level))).Cast<Level>();

                    foreach (Level level in levels)
                    {
                        var cwlevel = RvtToCwConverter.SetLevelLightData(new CW_LevelLight(), level);
                        cwLevels.Add(cwlevel);
                    }
                }
                else
                {
                    int intId;
                    bool isNumericId = int.TryParse(id, out intId);
                    if (isNumericId)
                    {
                        ElementId itemId = new ElementId(intId);
                        var level = document.GetElement(itemId) as Level;
                        if (level != null)
                        {
                            var cwlevel = RvtToCwConverter.SetLevelLightData(new CW_LevelLight(), level);
                            cwLevels.Add(cwlevel);
                        }
                    }
                    else
                    {
                        var level = document.GetElement(id) as Level;
                        if (level != null)
                        {
                            var cwlevel = RvtToCwConverter.SetLevelLightData(new CW_LevelLight(), level);
                            cwLevels.Add(cwlevel);
                        }
                    }
                }
                return cwLevels; 
        }

        /// <summary>
        /// The element's level id; an element with no level of its own (-1) gets the level chosen
        /// by the elevation of its location point, as the light models do. -1 when there is none.
        /// </summary>
        public int GetElementLevelId(string documentTitle, string uniqueId)
        {
            var document = GetDocument(documentTitle);
            var element = GetElement(document, uniqueId);
            if (element == null)
            {
                return -1;
            }

            // -1 is the integer value of an invalid element id. Only elements with no level that
            // are placed by a single point take the elevation route; all others return their own
            // level id, which may be -1.
            if (element.LevelId.IntegerValue == -1 && element.Location is LocationPoint lp)
            {
                return document.GetLevelByElevation(lp.Point.Z).Id.IntegerValue;
            }

            return element.LevelId.IntegerValue;
        }

        /// <summary>
        /// The level of an element of the named document, matched to a level of the active document
        /// by GetMatching; null when the element has no level.
        /// </summary>
        public CW_LevelLight GetElementLevelInCurrentDocumentLight(string documentTitle, string uniqueId)
        {
            var levelId = GetElementLevelId(documentTitle, uniqueId);
            // The level id is passed on as integer text, so GetMatching finds it through its
            // element-id branch.
            return levelId == -1 ? null : GetMatching(documentTitle, levelId.ToString());
        }

        /// <summary>
        /// Resolves a level of the named document by element id or unique id, returning null if
        /// neither gives a level. It then returns the matching level of the
        /// GetDocument(string.Empty) document. Matching tries, in order: the same name, the same
        /// elevation, the highest level strictly below, and the lowest level of all. For example,
        /// with levels at 0, 3 and 6 and no name match, an original at 4.5 gives the level at 3,
        /// and an original at -2 gives the level at 0.
        /// </summary>
        public CW_LevelLight GetMatching(string documentTitle, string id)
        {
            Level originalLevel;
            Document activeDocument = GetDocument(string.Empty);
            Document document = GetDocument(documentTitle);
            int intId;
            Level level = null;
            if (int.TryParse(id, out intId))
            {
                level = document.GetElement(new ElementId(intId)) as Level;
            }
            if (level != null)
            {
                originalLevel = level;
            }
            else if (document.GetElement(id) is Level)
            {
                originalLevel = document.GetElement(id) as Level;
            }
            else
                return null;
            
            // Documents are compared by title only. Equal titles return the original level without
            // any search.
            if (activeDocument.Title == document.Title)
            {
                return RvtToCwConverter.SetLevelLightData(new CW_LevelLight(), originalLevel);
            }

            var levels = new FilteredElementCollector(activeDocument).WherePasses(new ElementClassFilter(typeof(Level))).Cast<Level>();

            // The name match is exact and case-sensitive; the first level in collector order with
            // that name wins.
            if (levels.Any(x => x.Name == originalLevel.Name))
            {
                var matchingLevel = levels.First(x => x.Name == originalLevel.Name);
                return RvtToCwConverter.SetLevelLightData(new CW_LevelLight(), matchingLevel);
            }
            else if (levels.Any(x => x.Elevation == originalLevel.Elevation))
            {
                // Elevations are compared as exact doubles, so 3.0 and 3.0000001 do not match here
                // and fall through to the lower-level rule.
                var matchingLevel = levels.First(x => x.Elevation == originalLevel.Elevation);
                return RvtToCwConverter.SetLevelLightData(new CW_LevelLight(), matchingLevel);
            }
            else
            {
                var lowerLevels = levels.Where(x => x.Elevation < originalLevel.Elevation);

                if (lowerLevels.Count() > 0)
                {
                    double highestLevelElevation = lowerLevels.Max(x => x.Elevation);
                    // If two lower levels share the top elevation, the first in collector order is
                    // taken.
                    var matchingLevel = lowerLevels.First(x => x.Elevation == highestLevelElevation);
                    return RvtToCwConverter.SetLevelLightData(new CW_LevelLight(), matchingLevel);
                }
                else
                {
                    double lowestLevelElevation = levels.Min(x => x.Elevation);
                    var matchingLevel = levels.First(x => x.Elevation == lowestLevelElevation);
                    return RvtToCwConverter.SetLevelLightData(new CW_LevelLight(), matchingLevel);
                }

            }
        }
    }
}
