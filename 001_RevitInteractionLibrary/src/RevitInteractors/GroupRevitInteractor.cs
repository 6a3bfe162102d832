/*
 * Reads the group instances of a Revit document as light or minimal models and places new groups
 * from a group type. Ids are tried first as integer element ids and then as unique id strings.
 * Placing works in the document GetDocument gives for an empty title. The group is placed, tied to
 * a level and given its parameter values inside one transaction, and is then moved and rotated in
 * separate transactions to reach the requested point and angle. Because the instance is fetched
 * again after edits, GetNewGroup finds it as the instance of the type whose unique id is not in a
 * list of known ids.
 */
using RevitInteractionContracts.Response;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.MinimalModels;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Media.Media3D;
using Autodesk.Revit.DB;

using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionContracts.Models;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class GroupRevitInteractor : RevitInteractorBase, IGroupRevitInteractor
    {
        /// <summary>
        /// An empty id returns every group of the document; otherwise at most one element is
        /// returned, looked up by id. A null document gives an empty list.
        /// </summary>
        public IEnumerable<CW_GroupLight> GetLight(string documentTitle, string id)
        {
            var groupLights = new List<CW_GroupLight>();
            var document = GetDocument(documentTitle);
            if (document != null)
            {
                //get group
                var groups = new List<Element>();
                if (string.IsNullOrEmpty(id))
                {
                    groups = new FilteredElementCollector(document).WherePasses(new ElementClassFilter(typeof(Group))).ToList<Element>();
                }
                else
                {
                    Element group = null;
                    int intId;
                    // Integer text such as "12345" is taken as an element id; any other text is
                    // taken as a unique id.
                    bool isNumericId = int.TryParse(id, out intId);
                    if (isNumericId)
                    {
                        group = document.GetElement(new ElementId(intId));
                    }
                    else
                    {
                        group = document.GetElement(id);                       
                    }
                    if (group != null)
                    {
                        groups.Add(group);
                    }
                }

                foreach (Group g in groups)
                {
                    CW_GroupLight groupLight = RvtToCwConverter.SetGroupLightData(new CW_GroupLight(), g);
                    groupLights.Add(groupLight);
                }
            }

            return groupLights;
        }

        /// <summary>
        /// Lists every placed instance of the group type with the given id. An id that resolves to
        /// anything but a group type, or a null document, gives an empty list.
        /// </summary>
        public IEnumerable<CW_GroupLight> GetByGroupTypeLight(string documentTitle, string id)
        {
            var groupLights = new List<CW_GroupLight>();
            var document = GetDocument(documentTitle);
            if (document != null)
            {
                GroupType groupType;
                int intId;
                bool isNumericId = int.TryParse(id, out intId);
                if (isNumericId)
                {
                    groupType = document.GetElement(new ElementId(intId)) as GroupType;
                }
                else
                {
                    groupType = document.GetElement(id) as GroupType;  //get Type from Document
                }

                if (groupType != null)
                {
                    foreach (Group g in groupType.Groups)
                    {
                        CW_GroupLight groupLight = RvtToCwConverter.SetGroupLightData(new CW_GroupLight(), g);
                        groupLights.Add(groupLight);
                    }
                }
            }

            return groupLights;
        }

        /// <summary>
        /// Places one instance of a group type and returns its light model. Returns null when the
        /// type is not found or when the new instance cannot be found again afterwards. levelId
        /// picks the level; when it names no element, the level that
        /// ElementCollector.GetLevelByElevation gives for location.Z is used.
        /// </summary>
        public CW_GroupLight Post(string groupTypeId, Point3D location, double rotation, IEnumerable<CW_Parameter> parameters, int levelId)
        {
            var activeDocument = GetDocument(string.Empty);

            GroupType groupType;
            int intId;
            bool isNumericId = int.TryParse(groupTypeId, out intId);
            if (isNumericId)
            {
                groupType = activeDocument.GetElement(new ElementId(intId)) as GroupType;
            }
            else
            {
                groupType = activeDocument.GetElement(groupTypeId) as GroupType;  //get Type from Document
            }
            
            XYZ xyz = new XYZ(location.X, location.Y, location.Z);

            Group group = null;
            if (groupType != null)
            {
                // These are the unique ids of the instances that exist before placing. Whichever
                // instance is missing from this list afterwards is the new one.
                List<string> oldGroups = new List<string>();
                foreach (Group g in groupType.Groups)
                {
                    oldGroups.Add(g.UniqueId);
                }

                using (Transaction tr = new Transaction(activeDocument, "Create new instance of group \"" + groupType.Name + "\""))
                {
                    if (tr.Start() == TransactionStatus.Started)
                    {
                        // PlaceGroup returns the new instance. Later edits reload the element, so
                        // the instance is looked up again by exclusion after each of them.
                        group = activeDocument.Create.PlaceGroup(xyz, groupType);

                        // A levelId that names an element which is not a Level leaves level null
                        // and skips the level step. The elevation lookup runs only when the id
                        // names no element at all.
                        Element ruleBasedLevel = activeDocument.GetElement(new ElementId(levelId));
                        if (ruleBasedLevel == null)
                        {
                            ruleBasedLevel = ElementCollector.GetLevelByElevation(activeDocument, location.Z);
                        }
                        Level level = ruleBasedLevel as Level;
                        if (level != null)
                        {
                            Parameter constraintParameter = group.get_Parameter(BuiltInParameter.GROUP_LEVEL);
                            ElementId constraintLevelId = constraintParameter.AsElementId();
                            // GROUP_LEVEL holds the level the group is constrained to. The
                            // constraint is changed only when that level differs from the chosen
                            // one.
                            if (constraintLevelId != level.Id)
                            {
                                Element constraintLevel = activeDocument.GetElement(constraintLevelId);
                                var constraintLvl = constraintLevel as Level;
                                if (constraintLvl != null)
                                {
                                    double constraintOffset = constraintLvl.Elevation - level.Elevation;
                                    if (constraintLvl.UniqueId != level.UniqueId)
                                    {

                                        // After the level parameter changes, the instance is
                                        // fetched again and the excluded list is rebuilt without
                                        // it, so later lookups still find this instance.
                                        constraintParameter.Set(ruleBasedLevel.Id);

                                        //refresh Element
                                        group = GetNewGroup(activeDocument, groupType, oldGroups);
                                        oldGroups = new List<string>();
                                        foreach (Group g in groupType.Groups)
                                        {
                                            if (group == null || g.UniqueId != group.UniqueId)
                                            {
                                                oldGroups.Add(g.UniqueId);
                                            }
                                        }
                                    }
                                }
                            }
                        }


                        if (parameters != null && parameters.Count() > 0)
                        {
                            foreach (CW_Parameter parmeter in parameters)
                            {

                                //refresh Element
                                group = GetNewGroup(activeDocument, groupType, oldGroups);
                                // The list is rebuilt after every refresh, leaving out the current
                                // instance, so that the next lookup finds it or its replacement.
                                oldGroups = new List<string>();
                                foreach (Group g in groupType.Groups)
                                {
                                    if (group == null || g.UniqueId != group.UniqueId)
                                    {
                                        oldGroups.Add(g.UniqueId);
                                    }
                                }

                                CW_InternalDefinition cwINdef = parmeter.Definition as CW_InternalDefinition;
                                Parameter pInst;
                                // A definition with a built-in parameter other than -1 is found by
                                // that enum value, parsed from its integer text. Other definitions
                                // are found by name, taking the first matching parameter, which is
                                // null when none matches.
                                if (cwINdef != null && cwINdef.BuiltInParameter != -1)
                                {
                                    pInst = group.get_Parameter((BuiltInParameter)Enum.Parse(typeof(BuiltInParameter), cwINdef.BuiltInParameter.ToString()));
                                }
                                else
                                {
                                    pInst = group.GetParameters(parmeter.Definition.Name).FirstOrDefault();
                                }

                                //If DetailGroup is Added and parameter is changed it reaches exception because of element reload
                                //refresh Element
                                if (parmeter != null)
                                {
                                    // pInst was read from the instance refreshed above.
                                    ParameterCollector.SetParameter(pInst, parmeter.Value);

                                }
                                
                            }
                        }
                    }
                    // After the commit, the instance is fetched again so the move and rotate steps
                    // below work on the committed element.
                    tr.Commit();

                    //refresh Element
                    group = GetNewGroup(activeDocument, groupType, oldGroups);
                }

                if (group != null)
                {
                    var locPoint = group.Location as LocationPoint;

                    // This is the vector from where the group now stands to the requested point.
                    // For example, requested (10, 0, 5) and current (10, 0, 3) give a move of (0,
                    // 0, 2). A zero vector skips the move transaction.
                    var newPoint = xyz - locPoint.Point;
                    if (!newPoint.IsZeroLength())
                    {
                        using (Transaction transaction = new Transaction(activeDocument, "Move group"))
                        {
                            if (transaction.Start() == TransactionStatus.Started)
                            {
                                locPoint.Move(newPoint);
                            }
                            transaction.Commit();
                        }
                    }

                    //Get Current Element Angle
                    var curRotation = ElementCollector.GetElementRotation(group);

                    //Calcualte required Rotation to set on Element
                    double newRotation = rotation - curRotation;

                    // Only the difference is applied: a requested 1.5 with a current 0.5 turns the
                    // group by a further 1.0. A zero difference skips the transaction.
                    if (newRotation != 0)
                    {
                        using (Transaction transaction = new Transaction(activeDocument, "Rotate group"))
                        {
                            if (transaction.Start() == TransactionStatus.Started)
                            {
                                // The axis is the vertical line through the requested point, which
                                // is the group's location once the move above has run, so the
                                // group turns in place. Location.Rotate takes the angle in
                                // radians.
                                Line rotAxis = Line.CreateBound(xyz, xyz.Add(XYZ.BasisZ));
                                group.Location.Rotate(rotAxis, newRotation);
                            }
                            transaction.Commit();
                        }
                    }

                    return RvtToCwConverter.SetGroupLightData(new CW_GroupLight(), group);
                }
            }
            return null;
        }

        /// <summary>
        /// Every placed instance of one group type, as minimal models; an id that is not a group
        /// type gives an empty list.
        /// </summary>
        public IEnumerable<CW_GroupMinimal> GetByGroupTypeMinimal(string documentTitle, string id)
        {
            var document = GetDocument(documentTitle);
            var groupType = GetElement(document, id) as GroupType;
            var groups = new List<CW_GroupMinimal>();
            if (groupType != null)
            {
                foreach (Group g in groupType.Groups)
                {
                    // The explicit cast throws InvalidCastException if the converter returns a
                    // minimal model of another type.
                    groups.Add((CW_GroupMinimal)RvtToCwConverter.ConvertElementToCW_ElementMinimal(g));
                }
            }

            return groups;
        }

        /// <summary>
        /// Places one group per request, in order.
        /// </summary>
        public IEnumerable<CreateGroupResponse> Post(IEnumerable<CreateGroupRequest> requests)
        {
            // ToList places every group when this method runs rather than when the caller
            // enumerates the result. A request whose type is not found yields a response whose
            // Group is null.
            return requests.Select(r => new CreateGroupResponse
            {
                Group = Post(r.GroupTypeId, r.Location, r.Rotation, r.Parameters, r.LevelId)
            }).ToList();
        }

        /// <summary>
        /// Returns the first instance of the type whose unique id is not in oldGroupsIds, fetched
        /// again from the document by that unique id. Returns null when every instance is excluded.
        /// When there are several new instances, the first in groupType.Groups order is returned.
        /// </summary>
        private Group GetNewGroup(Document document, GroupType groupType, IEnumerable<string> oldGroupsIds)
        {
            foreach (Group g in groupType.Groups)
            {
                if (!oldGroupsIds.Contains(g.UniqueId))
                {
                    Element element = document.GetElement(g.UniqueId);
                    var group = element as Group;
                    if (group != null)
                    {
                        return group;
                    }
                }
            }

            return null;
        }

    }
}
