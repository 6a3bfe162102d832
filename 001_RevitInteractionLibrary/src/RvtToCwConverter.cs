/*
 * Converts Revit elements into three tiers of contract models: full models with nested category,
 * document and parameter data, light models with integer ids and a document title, and minimal
 * models with unique ids and names. The three ConvertElementToCW_Element,
 * ConvertElementToCW_ElementLight and ConvertElementToCW_ElementMinimal dispatchers pick a
 * type-specific filler by runtime type. Each filler writes its own fields and chains to the tier's
 * shared filler (SetElementData, SetElementLightData or SetElementMinimalData). That shared filler
 * returns the same object it was given, so the cast back to the derived model type always holds.
 * All methods are static and keep no state between calls.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Media.Media3D;
using Autodesk.Revit.DB;
using Autodesk.Revit.DB.Architecture;
using Autodesk.Revit.DB.Electrical;
using Autodesk.Revit.DB.Mechanical;
using Autodesk.Revit.DB.Plumbing;

using Autodesk.Revit.Exceptions;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using CategoryType = Autodesk.Revit.DB.CategoryType;
using InvalidOperationException = Autodesk.Revit.Exceptions.InvalidOperationException;
using Level = Autodesk.Revit.DB.Level;
using Location = Autodesk.Revit.DB.Location;
using LocationPoint = Autodesk.Revit.DB.LocationPoint;
using Parameter = Autodesk.Revit.DB.Parameter;
using Room = Autodesk.Revit.DB.Architecture.Room;

namespace RevitInteractionLibrary
{
    /// <summary>
    /// Holds no fields, so every method works only on its arguments and the result depends on
    /// nothing but the element passed in and the document it belongs to.
    /// </summary>
    public class RvtToCwConverter
    {
        /// <summary>
        /// Builds the full assembly model in three steps: the type name first, then the shared
        /// element fields from SetElementData, then the member ids. The cast back to
        /// CW_AssemblyInstance holds because SetElementData returns the very object it received.
        /// </summary>
        public static CW_AssemblyInstance SetAssemblyInstanceData(
            CW_AssemblyInstance cwAssemblyInstance, AssemblyInstance assemblyInstance)
        {
            cwAssemblyInstance.AssemblyTypeName = assemblyInstance.AssemblyTypeName;

            cwAssemblyInstance = (CW_AssemblyInstance) SetElementData(cwAssemblyInstance, assemblyInstance);

            // Each member ElementId is wrapped in a new CW_ElementId. An assembly with no members
            // gets an empty list, not null, so consumers can enumerate it without a check.
            cwAssemblyInstance.MemberIds = assemblyInstance
                .GetMemberIds().Select(x => new CW_ElementId(x.IntegerValue)).ToList();

            return cwAssemblyInstance;
        }

        /// <summary>
        /// An assembly type adds nothing beyond the shared element fields. The cast is safe from
        /// failure only because SetElementData hands back its argument.
        /// </summary>
        public static CW_AssemblyType SetAssemblyTypeData(CW_AssemblyType cwAssemblyType, AssemblyType assemblyType)
        {
            cwAssemblyType = (CW_AssemblyType) SetElementData(cwAssemblyType, assemblyType);

            return cwAssemblyType;
        }

        /// <summary>
        /// Builds the light model of an MEP system. It chooses a subtype model for electrical,
        /// mechanical or piping systems, fills the shared light fields on it, records the base
        /// equipment and connector, and converts every member element through the light dispatcher.
        /// </summary>
        public static CW_MEPSystemLight ConvertMEPSystemDataLight(MEPSystem mepSystem)
        {
            var cwMEPSystemLight = new CW_MEPSystemLight();

            // The first matching case picks the subtype object. An MEP system of none of these
            // three types keeps the plain CW_MEPSystemLight created above.
            switch (mepSystem)
            {
                case ElectricalSystem electricalSystem:
                {
                    cwMEPSystemLight = SetElectricalSystemDataLight(new CW_ElectricalSystemLight(), electricalSystem);
                    break;
                }
                case MechanicalSystem mechanicalSystem:
                {
                    cwMEPSystemLight = SetMechanicalSystemLight(new CW_MechanicalSystemLight(), mechanicalSystem);
                    break;
                }
                case PipingSystem pipingSystem:
                {
                    cwMEPSystemLight = SetPipingSystemDataLight(new CW_PipingSystemLight(), pipingSystem);
                    break;
                }
            }

            // This runs after the switch so the shared fields land on whichever subtype object was
            // chosen. Running it first would fill an object that the switch then replaces.
            cwMEPSystemLight = (CW_MEPSystemLight) SetElementLightData(cwMEPSystemLight, mepSystem);

            // A system with no base equipment gets a null unique id here rather than an exception.
            cwMEPSystemLight.BaseEquipmentUniqueId = mepSystem.BaseEquipment?.UniqueId;

            // Without a base equipment connector the connector id keeps its default value.
            if (mepSystem.BaseEquipmentConnector != null)
            {
                cwMEPSystemLight.BaseEquipmentConnectorId = mepSystem.BaseEquipmentConnector.Id;
            }

            // The member list is created fresh, so a system with no members ends with an empty
            // list rather than null.
            cwMEPSystemLight.Elements = new List<CW_ElementLight>();

            foreach (Element memberElement in mepSystem.Elements)
            {
                // Each member goes through ConvertElementToCW_ElementLight. A member of a type
                // that dispatcher does not list comes back null and is dropped below. A member
                // that is itself an MEP system is converted recursively through this method.
                CW_ElementLight cwMemberElement = ConvertElementToCW_ElementLight(memberElement);

                if (cwMemberElement != null)
                {
                    cwMEPSystemLight.Elements.Add(cwMemberElement);
                }
            }

            return cwMEPSystemLight;
        }

        private static CW_MEPSystemLight SetMechanicalSystemLight(CW_MechanicalSystemLight cwMechanicalSystemLight,
            MechanicalSystem mechanicalSystem)
        {
            return cwMechanicalSystemLight;
        }

        private static CW_MEPSystemLight SetPipingSystemDataLight(CW_PipingSystemLight cwPipingSystemLight,
            PipingSystem pipingSystem)
        {
            return cwPipingSystemLight;
        }

        /// <summary>
        /// Minimal room or space model: the base identity fields from SetElementMinimalData plus
        /// the element's number, copied as the string the element reports.
        /// </summary>
        internal static CW_SpatialElementMinimal SetSpatialElementMinimalData(CW_SpatialElementMinimal cwSpatialElementMinimal, SpatialElement spatialElement)
        {
            cwSpatialElementMinimal = (CW_SpatialElementMinimal)SetElementMinimalData(cwSpatialElementMinimal, spatialElement);
            cwSpatialElementMinimal.Number = spatialElement.Number;

            return cwSpatialElementMinimal;
        }

        /// <summary>
        /// The instance refers to its type only by the symbol's unique id, rather than embedding a
        /// symbol model as the full tier does.
        /// </summary>
        public static CW_FamilyInstanceMinimal SetFamilyInstanceMinimalData(CW_FamilyInstanceMinimal cwFamilyInstanceMinimal, FamilyInstance familyInstance)
        {
            cwFamilyInstanceMinimal = (CW_FamilyInstanceMinimal)SetElementMinimalData(cwFamilyInstanceMinimal, familyInstance);

            cwFamilyInstanceMinimal.SymbolUniqueId = familyInstance.Symbol.UniqueId;

            return cwFamilyInstanceMinimal;
        }

        /// <summary>
        /// Shared filler for the minimal tier, used by every Set*MinimalData method and by the
        /// minimal MEP converter. It writes the document name from
        /// ElementCollector.GetDocumentName, the unique id, the integer id and the name. It returns
        /// the same object so callers can cast it back to their derived type.
        /// </summary>
        public static CW_ElementMinimal SetElementMinimalData(CW_ElementMinimal cwElementMinimal, Element element)
        {
            cwElementMinimal.DocumentTitle = ElementCollector.GetDocumentName(element.Document);
            cwElementMinimal.UniqueId = element.UniqueId;
            cwElementMinimal.Id = element.Id.IntegerValue;
            cwElementMinimal.Name = element.Name;

            return cwElementMinimal;
        }

        /// <summary>
        /// Copies the circuit properties one by one. CircuitType is converted by its numeric value,
        /// so the contract enum must keep the same underlying numbers as Revit's circuit type enum
        /// for each member to map correctly.
        /// </summary>
        public static CW_ElectricalSystemLight SetElectricalSystemDataLight(CW_ElectricalSystemLight cwElectricalSystem, ElectricalSystem electricalSystem)
        {
            cwElectricalSystem.CircuitNumber = electricalSystem.CircuitNumber;
            cwElectricalSystem.CircuitType = (RevitInteractionContracts.Enums.CW_CircuitType)electricalSystem.CircuitType;
            cwElectricalSystem.Rating = electricalSystem.Rating;
            cwElectricalSystem.PolesNumber = electricalSystem.PolesNumber;
            cwElectricalSystem.PanelName = electricalSystem.PanelName;
            cwElectricalSystem.Voltage = electricalSystem.Voltage;
            cwElectricalSystem.WireSizeString = electricalSystem.WireSizeString;
            cwElectricalSystem.TrueLoad = electricalSystem.TrueLoad;
            cwElectricalSystem.TrueCurrent = electricalSystem.TrueCurrent;
            cwElectricalSystem.StartSlot = electricalSystem.StartSlot;

            return cwElectricalSystem;
        }

        /// <summary>
        /// Light assembly types carry only the shared light fields.
        /// </summary>
        public static CW_AssemblyTypeLight SetAssemblyTypeLightData(CW_AssemblyTypeLight cwAssemblyType, AssemblyType assemblyType)
        {
            cwAssemblyType = (CW_AssemblyTypeLight)SetElementLightData(cwAssemblyType, assemblyType);

            return cwAssemblyType;
        }

        /// <summary>
        /// Project information adds nothing beyond the shared element fields, parameters included.
        /// </summary>
        public static CW_ProjectInfo SetProjectInfoData(CW_ProjectInfo cwProjectInfo, ProjectInfo projectInfo)
        {
            cwProjectInfo = (CW_ProjectInfo) SetElementData(cwProjectInfo, projectInfo);

            return cwProjectInfo;
        }

        /// <summary>
        /// Shared filler for the full tier, used by every full Set*Data method. In order, it fills
        /// the level and assembly ids, then the location (with a level fallback for point
        /// locations), then identity, category, document, parameters and the pinned flag. Last, for
        /// family instances, it fills a mirror-aware rotation. It returns its argument so callers
        /// can cast back.
        /// </summary>
        public static CW_Element SetElementData(CW_Element cwElement, Element element)
        {
            // A null element fails at once with NullReferenceException, before any field of the
            // model is touched.
            if (element == null)
            {
                throw new NullReferenceException();
            }

            // The level id is copied even when it is Revit's invalid id, -1. The point-location
            // branch below may still replace it.
            if (element.LevelId != null)
            {
                cwElement.LevelId = new CW_ElementId(element.LevelId.IntegerValue);
            }
            else
            {
                cwElement.LevelId.IntegerValue = -1;
            }

            var assemblyInstanceId =
                element.AssemblyInstanceId;

            // Both branches give -1 for an element that belongs to no assembly. Revit reports that
            // case as the invalid id, and a null id is mapped to -1 explicitly.
            if (assemblyInstanceId != null)
            {
                cwElement.AssemblyInstanceId = new CW_ElementId(assemblyInstanceId.IntegerValue);
            }
            else
            {
                cwElement.AssemblyInstanceId = new CW_ElementId(-1);
            }

            // Only point and curve locations are mapped. Any other kind of location, or none,
            // leaves Location at its default.
            if (element.Location is LocationPoint lp)
            {
                cwElement.Location = NewLocationPointData(element, lp);

                // A point-located element with no level (id -1) gets the level that
                // GetLevelByElevation returns for the point's Z value. When that returns null, the
                // level id stays at -1 from above.
                if (element.LevelId.IntegerValue == -1)
                {
                    Level level = element.Document.GetLevelByElevation(lp.Point.Z);

                    if (level != null)
                    {
                        cwElement.LevelId = new CW_ElementId(level.Id.IntegerValue);
                    }
                }
            }
            else if (element.Location is LocationCurve locationCurve)
            {
                cwElement.Location = SetLocationCurveData(new CW_LocationCurve(), locationCurve);
            }

            // Category and document always get freshly created models. SetCategoryData returns its
            // argument unfilled for a null category, so Category is non-null even for an element
            // without one.
            cwElement.Id = new CW_ElementId(element.Id.IntegerValue);
            cwElement.UniqueId = element.UniqueId;
            cwElement.Name = element.Name;
            cwElement.Category = SetCategoryData(new CW_Category(), element.Category);
            cwElement.Document = SetDocumentData(new CW_Document(), element.Document);
            // Uses the ParameterSet overload, which drops any parameter whose definition is null.
            cwElement.Parameters = CreateCwParameterListData(element.Parameters);
            cwElement.Pinned = element.Pinned;

            // Any exception while computing the rotation is swallowed. The element keeps the
            // rotation that NewLocationPointData set from GetElementRotation, and conversion still
            // returns.
            try
            {
                if (element is FamilyInstance famInst)
                {
                    SetFamilyInstanceRotation(cwElement, famInst);
                }
            }
            catch
            {
                // ignored
            }

            return cwElement;
        }

        /// <summary>
        /// The rotation of a point-located family instance, from its transform and mirroring. Kept
        /// apart from SetElementData so that only point-located instances need CW_LocationPoint and
        /// its WPF Point3D loaded (Mono has no WPF and fails a method that names the type).
        /// </summary>
        private static void SetFamilyInstanceRotation(CW_Element cwElement, FamilyInstance famInst)
        {
            // Works only when the location filled above is a point. A curve-based or unlocated
            // family instance keeps whatever Location it already has, with no rotation written.
            if (cwElement.Location is CW_LocationPoint cwLoc)
            {
                // need to take account of mirroring
                double angle;
                // The transform's BasisX is the instance's local X axis expressed in model
                // coordinates, so it already reflects any rotation of the instance in plan.
                Transform transform = famInst.GetTransform();

                XYZ familyFacingOrientationVector = transform.BasisX;

                XYZ globalXAxis = XYZ.BasisX;

                // Measuring from the facing vector to global X about -Z equals the
                // counterclockwise plan angle from global X to the facing vector. AngleOnPlaneTo
                // returns a value in [0, 2π). For example, a BasisX of (0,1,0) gives π/2.
                XYZ globalZAxis = -XYZ.BasisZ;

                angle = familyFacingOrientationVector.AngleOnPlaneTo(globalXAxis, globalZAxis);

                // Example: a mirrored instance at π/2 becomes π/2 − π = −π/2, then 3π/2 after the
                // wrap. An unmirrored angle is used as returned.
                if (famInst.Mirrored)
                {
                    angle -= Math.PI; //need to rotate 180

                    if (angle < 0)
                    {
                        angle += 2 * Math.PI; //need to be between 0 and 360
                    }
                }

                // This overwrites, for family instances only, the rotation that
                // NewLocationPointData set.
                cwLoc.Rotation = angle;
            }
        }

        /// <summary>
        /// Sheets carry only the shared light view fields. The cast holds because SetViewLightData
        /// returns its argument.
        /// </summary>
        public static CW_ViewSheetLight SetViewSheetLightData(CW_ViewSheetLight cwViewSheet, ViewSheet view)
        {
            cwViewSheet = (CW_ViewSheetLight) SetViewLightData(cwViewSheet, view);

            return cwViewSheet;
        }

        /// <summary>
        /// Plan views carry only the shared light view fields.
        /// </summary>
        public static CW_ViewPlanLight SetViewPlanLightData(CW_ViewPlanLight cwViewPlan, ViewPlan view)
        {
            cwViewPlan = (CW_ViewPlanLight) SetViewLightData(cwViewPlan, view);

            return cwViewPlan;
        }

        /// <summary>
        /// Light view model: the shared light fields, then the generating level as a nested light
        /// level, then the title and view name.
        /// </summary>
        public static CW_ViewLight SetViewLightData(CW_ViewLight cwView, View view)
        {
            cwView = (CW_ViewLight) SetElementLightData(cwView, view);

            // A view without a generating level leaves GenLevel null here. SetViewData, by
            // contrast, always stores a level object.
            if (view.GenLevel != null)
            {
                cwView.GenLevel = SetLevelLightData(new CW_LevelLight(), view.GenLevel);
            }

            cwView.Title = view.Title;
            cwView.ViewName = view.ViewName;

            return cwView;
        }

        /// <summary>
        /// Light group types carry only the shared light fields.
        /// </summary>
        public static CW_GroupTypeLight SetGroupTypeLightData(CW_GroupTypeLight cwGroup, GroupType group)
        {
            cwGroup = (CW_GroupTypeLight) SetElementLightData(cwGroup, group);

            return cwGroup;
        }

        /// <summary>
        /// A light group refers to its type by the type's unique id, not by a nested type model.
        /// </summary>
        public static CW_GroupLight SetGroupLightData(CW_GroupLight cwGroup, Group group)
        {
            cwGroup = (CW_GroupLight) SetElementLightData(cwGroup, group);

            cwGroup.GroupTypeId = group.GroupType.UniqueId;

            return cwGroup;
        }

        /// <summary>
        /// Full group types carry the shared element fields and parameters, nothing more.
        /// </summary>
        public static CW_GroupType SetGroupTypeData(CW_GroupType cwGroup, GroupType group)
        {
            cwGroup = (CW_GroupType) SetElementData(cwGroup, group);

            return cwGroup;
        }

        /// <summary>
        /// A full group, like the light one, refers to its type by unique id after the shared
        /// fields are filled.
        /// </summary>
        public static CW_Group SetGroupData(CW_Group cwGroup, Group group)
        {
            cwGroup = (CW_Group) SetElementData(cwGroup, group);

            cwGroup.GroupTypeId = group.GroupType.UniqueId;

            return cwGroup;
        }

        /// <summary>
        /// Elevation and ProjectElevation are copied as the Revit API reports them, in internal
        /// units (feet), with no conversion.
        /// </summary>
        public static CW_LevelLight SetLevelLightData(CW_LevelLight cwLevel, Level level)
        {
            cwLevel = (CW_LevelLight) SetElementLightData(cwLevel, level);

            cwLevel.Elevation = level.Elevation;
            cwLevel.ProjectElevation = level.ProjectElevation;

            return cwLevel;
        }

        /// <summary>
        /// The light assembly keeps member ids as plain integers, where the full model wraps each
        /// in CW_ElementId. An assembly without members gets an empty list.
        /// </summary>
        public static CW_AssemblyInstanceLight SetAssemblyInstanceLightData(CW_AssemblyInstanceLight cW_AssemblyInstanceLight, AssemblyInstance assemblyInstance)
        {
            cW_AssemblyInstanceLight = (CW_AssemblyInstanceLight) SetElementLightData(cW_AssemblyInstanceLight, assemblyInstance);
            cW_AssemblyInstanceLight.AssemblyTypeName = assemblyInstance.AssemblyTypeName;

            cW_AssemblyInstanceLight.MemberIds = assemblyInstance
                .GetMemberIds().Select(x => x.IntegerValue).ToList();

            return cW_AssemblyInstanceLight;
        }

        /// <summary>
        /// Declared to return CW_View, but the object is the CW_ViewSheet passed in, so a caller
        /// may cast it back to the sheet type.
        /// </summary>
        public static CW_View SetViewSheetData(CW_ViewSheet cwViewSheet, ViewSheet viewSheet)
        {
            cwViewSheet = (CW_ViewSheet) SetViewData(cwViewSheet, viewSheet);

            return cwViewSheet;
        }

        /// <summary>
        /// A null category leaves the given object unfilled and returns it, so callers always
        /// receive an object. CategoryType converts by numeric value, so the contract enum must
        /// match Revit's values.
        /// </summary>
        public static CW_Category SetCategoryData(CW_Category cwCategory, Category category)
        {
            if (category != null)
            {
                cwCategory.Id = new CW_ElementId(category.Id.IntegerValue);
                cwCategory.Name = category.Name;
                cwCategory.CategoryType = (RevitInteractionContracts.Enums.CW_CategoryType)category.CategoryType;
            }

            return cwCategory;
        }

        /// <summary>
        /// The name is the only field both definition kinds share. The external and internal
        /// fillers call this first, then add their own fields.
        /// </summary>
        public static CW_Definition SetDefinitionData(CW_Definition cwDefinition, Definition definition)
        {
            cwDefinition.Name = definition.Name;

            return cwDefinition;
        }

        /// <summary>
        /// A shared-parameter definition becomes CW_ExternalDefinition. Every other definition goes
        /// to the internal branch through an as-cast.
        /// </summary>
        public static CW_Definition CreateDefinition(Definition definition)
        {
            CW_Definition cwDefinition;

            switch (definition)
            {
                case ExternalDefinition exDefinition:
                {
                    cwDefinition = SetExternalDefinition(new CW_ExternalDefinition(), exDefinition);
                    break;
                }
                default:
                {
                    var inDefinition = definition as InternalDefinition;
                    cwDefinition = SetInternalDefinition(new CW_InternalDefinition(), inDefinition);
                    break;
                }
            }

            return cwDefinition;
        }

        /// <summary>
        /// Title is the file name without its extension. For a workshared model it comes from the
        /// path that GetDocumentPath returns; otherwise it comes from Document.Title. For example,
        /// a path ending in Tower.rvt gives Tower.
        /// </summary>
        public static CW_Document SetDocumentData(CW_Document cwDocument, Document document)
        {
            cwDocument.IsWorkshared = document.IsWorkshared;
            cwDocument.Path = document.GetDocumentPath();


            // This tests the field assigned two lines above, so those assignments must stay before
            // this check.
            if (cwDocument.IsWorkshared)
            {
                cwDocument.Title = Path.GetFileNameWithoutExtension(cwDocument.Path);
            }
            else
            {
                cwDocument.Title = Path.GetFileNameWithoutExtension(document.Title);
            }

            cwDocument.IsLinked = document.IsLinked;

            return cwDocument;
        }

        /// <summary>
        /// A shared parameter's definition adds GUID and description on top of the name written by
        /// SetDefinitionData.
        /// </summary>
        public static CW_ExternalDefinition SetExternalDefinition(
            CW_ExternalDefinition cwInternalDefinition, ExternalDefinition externalDefinition)
        {
            cwInternalDefinition = (CW_ExternalDefinition) SetDefinitionData(cwInternalDefinition, externalDefinition);

            cwInternalDefinition.GUID = externalDefinition.GUID;
            cwInternalDefinition.Description = externalDefinition.Description;

            return cwInternalDefinition;
        }

        /// <summary>
        /// Shared filler for the light tier, used by every Set*LightData method and by
        /// ConvertMEPSystemDataLight. It follows SetElementData's order but stores plain integer
        /// ids and a document title string instead of nested category, document and parameter
        /// models. It also computes no family-instance rotation beyond GetElementRotation.
        /// </summary>
        public static CW_ElementLight SetElementLightData(CW_ElementLight cwElement, Element element)
        {
            // A null level id leaves the field at its default value.
            if (element.LevelId != null)
            {
                cwElement.LevelId = element.LevelId.IntegerValue;
            }

            if (element.Location is LocationPoint lp)
            {
                cwElement.Location = NewLocationPointData(element, lp);

                // Same fallback as the full tier: a point-located element with level id -1 takes
                // the level found for its Z value, if GetLevelByElevation finds one.
                if (element.LevelId.IntegerValue == -1)
                {
                    Level level = element.Document.GetLevelByElevation(lp.Point.Z);

                    if (level != null)
                    {
                        cwElement.LevelId = level.Id.IntegerValue;
                    }
                }
            }
            else if (element.Location is LocationCurve locationCurve)
            {
                cwElement.Location = SetLocationCurveData(new CW_LocationCurve(), locationCurve);
            }

            cwElement.Id = element.Id.IntegerValue;
            cwElement.UniqueId = element.UniqueId;
            cwElement.Name = element.Name;

            // An element without a category leaves CategoryId at its default value.
            if (element.Category != null)
            {
                cwElement.CategoryId = element.Category.Id.IntegerValue;
            }

            // Applies the same title rule as SetDocumentData, computed inline because the light
            // model keeps only the title string.
            if (element.Document.IsWorkshared)
            {
                cwElement.DocumentTitle = Path.GetFileNameWithoutExtension(element.Document.GetDocumentPath());
            }
            else
            {
                cwElement.DocumentTitle = Path.GetFileNameWithoutExtension(element.Document.Title);
            }

            cwElement.Pinned = element.Pinned;

            return cwElement;
        }

        /// <summary>
        /// Adds the family name to the full symbol model, after the shared element fields.
        /// </summary>
        public static CW_FamilySymbol SetFamilySymbolData(CW_FamilySymbol cwFamilySymbol, FamilySymbol familySymbol)
        {
            cwFamilySymbol = (CW_FamilySymbol) SetElementData(cwFamilySymbol, familySymbol);
            cwFamilySymbol.FamilyName = familySymbol.FamilyName;

            return cwFamilySymbol;
        }

        /// <summary>
        /// Adds the family name to the light symbol model, after the shared light fields.
        /// </summary>
        public static CW_FamilySymbolLight SetFamilySymbolLightData(CW_FamilySymbolLight cwFamilySymbol, FamilySymbol familySymbol)
        {
            cwFamilySymbol = (CW_FamilySymbolLight) SetElementLightData(cwFamilySymbol, familySymbol);
            cwFamilySymbol.FamilyName = familySymbol.FamilyName;

            return cwFamilySymbol;
        }

        /// <summary>
        /// Full family-instance model: the containing space or room as a full spatial model, the
        /// symbol as a full symbol model, then the instance's own element fields and its mirrored
        /// flag. Each nested model carries its own parameter list.
        /// </summary>
        public static CW_FamilyInstance SetFamilyInstanceData(
            CW_FamilyInstance cwFamilyInstance, FamilyInstance familyInstance)
        {
            // If reading Space or Room throws Revit's InvalidOperationException, SpatialElement
            // stays unset and conversion goes on. Any other exception leaves the method.
            try
            {
                // Space is tested before Room, so an instance that reports both is linked to its
                // space.
                if (familyInstance.Space is Space space)
                {
                    cwFamilyInstance.SpatialElement =
                        SetSpatialElementData(new CW_SpatialElement(), space);
                }
                else if (familyInstance.Room is Room room)
                {
                    cwFamilyInstance.SpatialElement =
                        SetSpatialElementData(new CW_SpatialElement(), room);
                }
            }
            catch (InvalidOperationException)
            {
            }
            catch (Exception e)
            {
                throw e;
            }

            // The type is converted in full, parameters included, before the instance's own fields
            // are filled.
            cwFamilyInstance.Symbol = SetFamilySymbolData(new CW_FamilySymbol(), familyInstance.Symbol);

            // SetElementData also fills the point location and, through SetFamilyInstanceRotation,
            // the mirror-aware rotation.
            cwFamilyInstance = (CW_FamilyInstance) SetElementData(cwFamilyInstance, familyInstance);

            cwFamilyInstance.Mirrored = familyInstance.Mirrored;

            return cwFamilyInstance;
        }

        /// <summary>
        /// SymbolUniqueId is written before the shared filler runs. SetElementLightData never
        /// writes that field, so the value survives.
        /// </summary>
        public static CW_FamilyInstanceLight SetFamilyInstanceLightData(CW_FamilyInstanceLight cwFamilyInstanceLight, FamilyInstance familyInstance)
        {
            cwFamilyInstanceLight.SymbolUniqueId = familyInstance.Symbol.UniqueId;
            cwFamilyInstanceLight = (CW_FamilyInstanceLight) SetElementLightData(cwFamilyInstanceLight, familyInstance);

            return cwFamilyInstanceLight;
        }

        /// <summary>
        /// Copies the name, the element id, the built-in parameter as an integer and the unit type.
        /// The unit type converts into the contract enum by numeric value.
        /// </summary>
        public static CW_InternalDefinition SetInternalDefinition(
            CW_InternalDefinition cwInternalDefinition, InternalDefinition internalDefinition)
        {
            cwInternalDefinition = (CW_InternalDefinition) SetDefinitionData(cwInternalDefinition, internalDefinition);

            cwInternalDefinition.Id = new CW_ElementId(internalDefinition.Id.IntegerValue);
            cwInternalDefinition.BuiltInParameter = (int) internalDefinition.BuiltInParameter;
            cwInternalDefinition.UnitType = (RevitInteractionContracts.Enums.CW_UnitType)internalDefinition.UnitType;

            // Two built-in parameters are reported under another id: FBX_FILE_IMPORT_SCALE as
            // DWG_IMPORT_SCALE, and DWG_IMPORT_TYPE as IMPORT_TYPE. Every other value passes
            // through as its own integer.
            switch (internalDefinition.BuiltInParameter)
            {
                case BuiltInParameter.FBX_FILE_IMPORT_SCALE:
                    cwInternalDefinition.BuiltInParameter = (int) BuiltInParameter.DWG_IMPORT_SCALE;
                    break;
                case BuiltInParameter.DWG_IMPORT_TYPE:
                    cwInternalDefinition.BuiltInParameter = (int) BuiltInParameter.IMPORT_TYPE;
                    break;
                default:
                    cwInternalDefinition.BuiltInParameter = (int) internalDefinition.BuiltInParameter;
                    break;
            }

            return cwInternalDefinition;
        }

        /// <summary>
        /// A null level returns the given object untouched. This is how SetViewData gets a non-null
        /// but empty GenLevel for a view with no level.
        /// </summary>
        public static CW_Level SetLevelData(CW_Level cwLevel, Level level)
        {
            if (level != null)
            {
                cwLevel = (CW_Level) SetElementData(cwLevel, level);

                cwLevel.Elevation = level.Elevation;
                cwLevel.ProjectElevation = level.ProjectElevation;
            }

            return cwLevel;
        }

        public static CW_Location SetLocationData(CW_Location cwLocation, Location location)
        {
            return cwLocation;
        }

        /// <summary>
        /// The point location of an element with its rotation from GetElementRotation. It is built
        /// here, apart from its callers, so that only point-located elements need CW_LocationPoint and
        /// its WPF Point3D loaded (Mono has no WPF and fails a method that names the type).
        /// </summary>
        private static CW_Location NewLocationPointData(Element element, LocationPoint lp)
        {
            var locationPoint = new CW_LocationPoint {Rotation = element.GetElementRotation()};
            // The rotation is set on the new object before the point is filled.
            // SetLocationPointData does not write Rotation, so it survives.
            return SetLocationPointData(locationPoint, lp);
        }

        /// <summary>
        /// Copies the XYZ into a WPF Point3D. A null point leaves the default (0,0,0). Rotation is
        /// not touched here, so it keeps whatever the caller set.
        /// </summary>
        public static CW_LocationPoint SetLocationPointData(CW_LocationPoint cwLocationPoint,
            LocationPoint locationPoint)
        {
            Point3D point3D = new Point3D();
            XYZ locPoint = locationPoint.Point;

            if (locPoint != null)
            {
                point3D.X = locPoint.X;
                point3D.Y = locPoint.Y;
                point3D.Z = locPoint.Z;
            }

            cwLocationPoint.Point = point3D;
            cwLocationPoint = (CW_LocationPoint) SetLocationData(cwLocationPoint, locationPoint);

            return cwLocationPoint;
        }

        public static CW_LocationCurve SetLocationCurveData(CW_LocationCurve cwLocationPoint,
            LocationCurve locationCurve)
        {
            return cwLocationPoint;
        }

        /// <summary>
        /// Returns null for a parameter without a definition; the list builders use this to decide
        /// what to drop. Otherwise it fills the storage type, id, both string forms of the value,
        /// the flags and the owner's unique id, plus a definition model chosen by the definition's
        /// runtime type.
        /// </summary>
        public static CW_Parameter SetParameterData(CW_Parameter cwParameter, Parameter parameter)
        {
            if (parameter.Definition != null)
            {
                cwParameter.StorageType = (RevitInteractionContracts.Enums.CW_StorageType)parameter.StorageType;
                cwParameter.Id = new CW_ElementId(parameter.Id.IntegerValue);
                cwParameter.Value = GetParameterValueAsString(parameter);
                cwParameter.HumanReadableValue = GetParameterReadableValueAsString(parameter);

                cwParameter.HasValue = parameter.HasValue;

                cwParameter.IsShared = parameter.IsShared;
                cwParameter.IsReadOnly = parameter.IsReadOnly;
                cwParameter.OwnerId = parameter.Element.UniqueId;

                // GUID is read only for shared parameters, because the Revit API throws when it is
                // read on a non-shared one.
                if (parameter.IsShared) cwParameter.GUID = parameter.GUID;

                // A definition of neither kind leaves Definition at its default value.
                switch (parameter.Definition)
                {
                    case ExternalDefinition eDef:
                    {
                        cwParameter.Definition =
                            (CW_Definition) SetExternalDefinition(new CW_ExternalDefinition(), eDef);
                        break;
                    }
                    case InternalDefinition iDef:
                    {
                        cwParameter.Definition =
                            (CW_Definition) SetInternalDefinition(new CW_InternalDefinition(), iDef);
                        break;
                    }
                }

                return cwParameter;
            }

            return null;
        }

        /// <summary>
        /// Keeps only parameters that have a definition. An empty set gives an empty list.
        /// </summary>
        public static List<CW_Parameter> CreateCwParameterListData(ParameterSet parameters)
        {
            var cwParameters = new List<CW_Parameter>();

            foreach (Parameter param in parameters)
            {
                CW_Parameter cwParameter = SetParameterData(new CW_Parameter(), param);

                if (cwParameter != null)
                {
                    cwParameters.Add(SetParameterData(new CW_Parameter(), param));
                }
            }

            return cwParameters;
        }

        /// <summary>
        /// Same filtering as the ParameterSet overload, for any sequence of parameters. Each
        /// parameter is converted once and the result is reused.
        /// </summary>
        public static List<CW_Parameter> CreateCwParameterListData(IEnumerable<Parameter> parameters)
        {
            var cwParameters = new List<CW_Parameter>();

            foreach (Parameter param in parameters)
            {
                CW_Parameter cwParameter = SetParameterData(new CW_Parameter(), param);

                if (cwParameter != null)
                {
                    cwParameters.Add(cwParameter);
                }
            }

            return cwParameters;
        }


        /// <summary>
        /// IList&lt;Parameter&gt; is more specific than IEnumerable&lt;Parameter&gt;, so a
        /// List&lt;Parameter&gt; argument binds here. Each result is added as returned, so a
        /// parameter with no definition becomes a null entry.
        /// </summary>
        public static List<CW_Parameter> CreateCwParameterListData(IList<Parameter> parameters)
        {
            var cwParameters = new List<CW_Parameter>();

            foreach (Parameter param in parameters)
            {
                cwParameters.Add(SetParameterData(new CW_Parameter(), param));
            }

            return cwParameters;
        }

        /// <summary>
        /// Returns the raw storage value as text. Integers and doubles use ToString in the current
        /// culture, strings are returned as stored (possibly null), and element ids give their
        /// integer. A null parameter or StorageType.None yields an empty string. Doubles are in
        /// internal units, so a 3 m length reads as about 9.84.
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
        /// Differs from GetParameterValueAsString only for element ids, which use AsValueString,
        /// the display text Revit gives for the value, instead of the integer. Doubles stay in
        /// internal units.
        /// </summary>
        public static string GetParameterReadableValueAsString(Parameter parameter)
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
                        return parameter.AsValueString();
                }
            }

            return string.Empty;
        }

        /// <summary>
        /// IsLoaded is true only when the link's document is available. GetLinkDocument returns
        /// null for a link that is not loaded.
        /// </summary>
        public static CW_RevitLinkInstance SetRevitLinkInstanceData(CW_RevitLinkInstance cwRevitLinkInstance, RevitLinkInstance revitLinkInstance)
        {
            cwRevitLinkInstance = (CW_RevitLinkInstance)SetElementData(cwRevitLinkInstance, revitLinkInstance);

            cwRevitLinkInstance.IsLoaded = revitLinkInstance.GetLinkDocument() != null;

            return cwRevitLinkInstance;
        }

        /// <summary>
        /// Link types carry only the shared element fields and parameters.
        /// </summary>
        public static CW_RevitLinkType SetRevitLinkTypeData(CW_RevitLinkType cwRevitLinkType, RevitLinkType revitLinkType)
        {
            cwRevitLinkType = (CW_RevitLinkType)SetElementData(cwRevitLinkType, revitLinkType);

            return cwRevitLinkType;
        }

        /// <summary>
        /// Full room or space model: the shared element fields, parameters included, plus the
        /// element's number.
        /// </summary>
        public static CW_SpatialElement SetSpatialElementData(CW_SpatialElement cwSpatialElement, SpatialElement spatialElement)
        {
            cwSpatialElement = (CW_SpatialElement)SetElementData(cwSpatialElement, spatialElement);
            cwSpatialElement.Number = spatialElement.Number;

            return cwSpatialElement;
        }

        /// <summary>
        /// Light room or space model: the shared light fields plus the element's number.
        /// </summary>
        public static CW_SpatialElementLight SetSpatialElementLightData(CW_SpatialElementLight cwSpatialElementLight, SpatialElement spatialElement)
        {
            cwSpatialElementLight = (CW_SpatialElementLight)SetElementLightData(cwSpatialElementLight, spatialElement);
            cwSpatialElementLight.Number = spatialElement.Number;

            return cwSpatialElementLight;
        }

        /// <summary>
        /// Plan views carry the full view fields and add none of their own.
        /// </summary>
        public static CW_ViewPlan SetViewPlanData(CW_ViewPlan cwViewPlan, ViewPlan view)
        {
            cwViewPlan = (CW_ViewPlan)SetViewData(cwViewPlan, view);

            return cwViewPlan;
        }

        /// <summary>
        /// GenLevel always receives a CW_Level object. For a view without a generating level,
        /// SetLevelData returns that object empty.
        /// </summary>
        public static CW_View SetViewData(CW_View cwView, View view)
        {
            cwView = (CW_View)SetElementData(cwView, view);

            cwView.GenLevel = SetLevelData(new CW_Level(), view.GenLevel);
            cwView.Title = view.Title;
            cwView.ViewName = view.ViewName;

            return cwView;
        }

        /// <summary>
        /// Dispatches on runtime type to the full filler. The first matching case wins, so ViewPlan
        /// must stay above View. Any element type not listed here, MEP systems included, returns
        /// null.
        /// </summary>
        public static CW_Element ConvertElementToCW_Element(Element element)
        {
            switch (element)
            {
                case AssemblyInstance assemblyInstance:
                    return SetAssemblyInstanceData(new CW_AssemblyInstance(), assemblyInstance);
                case AssemblyType assemblyType:
                    return SetAssemblyTypeData(new CW_AssemblyType(), assemblyType);
                case FamilyInstance familyInstance:
                    return SetFamilyInstanceData(new CW_FamilyInstance(), familyInstance);
                case FamilySymbol familySymbol:
                    return SetFamilySymbolData(new CW_FamilySymbol(), familySymbol);
                case Group group:
                    return SetGroupData(new CW_Group(), group);
                case GroupType groupType:
                    return SetGroupTypeData(new CW_GroupType(), groupType);
                case Level level:
                    return SetLevelData(new CW_Level(), level);
                case RevitLinkInstance revitLinkInstance:
                    return SetRevitLinkInstanceData(new CW_RevitLinkInstance(), revitLinkInstance);
                case RevitLinkType revitLinkType:
                    return SetRevitLinkTypeData(new CW_RevitLinkType(), revitLinkType);
                case SpatialElement spatialElement:
                    return SetSpatialElementData(new CW_SpatialElement(), spatialElement);
                case ProjectInfo projectInfo:
                    return SetProjectInfoData(new CW_ProjectInfo(), projectInfo);
                case ViewPlan viewPlan:
                    return SetViewPlanData(new CW_ViewPlan(), viewPlan);
                case View view:
                    return SetViewData(new CW_View(), view);
            }
            return null;
        }

        /// <summary>
        /// Uses the same cases and order as the full dispatcher, plus MEPSystem. Unmatched types
        /// return null, which ConvertMEPSystemDataLight relies on to skip members.
        /// </summary>
        public static CW_ElementLight ConvertElementToCW_ElementLight(Element element)
        {
            switch (element)
            {
                case AssemblyInstance assemblyInstance:
                    return SetAssemblyInstanceLightData(new CW_AssemblyInstanceLight(), assemblyInstance);
                case AssemblyType assemblyType:
                    return SetAssemblyTypeLightData(new CW_AssemblyTypeLight(), assemblyType);
                case FamilyInstance familyInstance:
                    return SetFamilyInstanceLightData(new CW_FamilyInstanceLight(), familyInstance);
                case FamilySymbol familySymbol:
                    return SetFamilySymbolLightData(new CW_FamilySymbolLight(), familySymbol);
                case Group group:
                    return SetGroupLightData(new CW_GroupLight(), group);
                case GroupType groupType:
                    return SetGroupTypeLightData(new CW_GroupTypeLight(), groupType);
                case Level level:
                    return SetLevelLightData(new CW_LevelLight(), level);
                case RevitLinkInstance revitLinkInstance:
                    return SetRevitLinkInstanceLightData(new CW_RevitLinkInstanceLight(), revitLinkInstance);
                case RevitLinkType revitLinkType:
                    return SetRevitLinkTypeLightData(new CW_RevitLinkTypeLight(), revitLinkType);
                case SpatialElement spatialElement:
                    return SetSpatialElementLightData(new CW_SpatialElementLight(), spatialElement);
                case ProjectInfo projectInfo:
                    return SetProjectInfoLightData(new CW_ProjectInfoLight(), projectInfo);
                case ViewPlan viewPlan:
                    return SetViewPlanLightData(new CW_ViewPlanLight(), viewPlan);
                case View view:
                    return SetViewLightData(new CW_ViewLight(), view);

                case MEPSystem mepSystem:
                    return ConvertMEPSystemDataLight(mepSystem);
            }

            return null;
        }

        /// <summary>
        /// Light project information carries only the shared light fields.
        /// </summary>
        public static CW_ElementLight SetProjectInfoLightData(CW_ProjectInfoLight cwProjectInfo, ProjectInfo projectInfo)
        {
            cwProjectInfo = (CW_ProjectInfoLight) SetElementLightData(cwProjectInfo, projectInfo);

            return cwProjectInfo;
        }

        /// <summary>
        /// Light link types carry only the shared light fields.
        /// </summary>
        public static CW_ElementLight SetRevitLinkTypeLightData(CW_RevitLinkTypeLight cwRevitLinkType, RevitLinkType revitLinkType)
        {
            cwRevitLinkType = (CW_RevitLinkTypeLight) SetElementLightData(cwRevitLinkType, revitLinkType);

            return cwRevitLinkType;
        }

        /// <summary>
        /// Same loaded test as the full link instance: true only when GetLinkDocument returns a
        /// document.
        /// </summary>
        public static CW_ElementLight SetRevitLinkInstanceLightData(CW_RevitLinkInstanceLight cwRevitLinkInstance, RevitLinkInstance revitLinkInstance)
        {
            cwRevitLinkInstance = (CW_RevitLinkInstanceLight) SetElementLightData(cwRevitLinkInstance, revitLinkInstance);

            cwRevitLinkInstance.IsLoaded = revitLinkInstance.GetLinkDocument() != null;

            return cwRevitLinkInstance;
        }
        
        /// <summary>
        /// Minimal-tier dispatcher, with the same case order as the light one, so ViewPlan must
        /// stay above View. Unmatched types return null.
        /// </summary>
        public static CW_ElementMinimal ConvertElementToCW_ElementMinimal(Element element)
        {
            switch (element)
            {
                case AssemblyInstance assemblyInstance:
                    return SetAssemblyInstanceMinimalData(new CW_AssemblyInstanceMinimal(), assemblyInstance);
                case AssemblyType assemblyType:
                    return SetAssemblyTypeMinimalData(new CW_AssemblyTypeMinimal(), assemblyType);
                case FamilyInstance familyInstance:
                    return SetFamilyInstanceMinimalData(new CW_FamilyInstanceMinimal(), familyInstance);
                case FamilySymbol familySymbol:
                    return SetFamilySymbolMinimalData(new CW_FamilySymbolMinimal(), familySymbol);
                case Group group:
                    return SetGroupMinimalData(new CW_GroupMinimal(), group);
                case GroupType groupType:
                    return SetGroupTypeMinimalData(new CW_GroupTypeMinimal(), groupType);
                case Level level:
                    return SetLevelMinimalData(new CW_LevelMinimal(), level);
                case RevitLinkInstance revitLinkInstance:
                    return SetRevitLinkInstanceMinimalData(new CW_RevitLinkInstanceMinimal(), revitLinkInstance);
                case RevitLinkType revitLinkType:
                    return SetRevitLinkTypeMinimalData(new CW_RevitLinkTypeMinimal(), revitLinkType);
                case SpatialElement spatialElement:
                    return SetSpatialElementMinimalData(new CW_SpatialElementMinimal(), spatialElement);
                case ProjectInfo projectInfo:
                    return SetProjectInfoMinimalData(new CW_ProjectInfoMinimal(), projectInfo);
                case ViewPlan viewPlan:
                    return SetViewPlanMinimalData(new CW_ViewPlanMinimal(), viewPlan);
                case View view:
                    return SetViewMinimalData(new CW_ViewMinimal(), view);

                case MEPSystem mepSystem:
                    return ConvertMEPSystemDataMinimal(mepSystem);
            }

            return null;
        }

        /// <summary>
        /// Members are listed only by unique id, so no member is dropped or recursed into, unlike
        /// the light form. The base identity fields are written last on the same object, and the
        /// cast back holds.
        /// </summary>
        private static CW_MEPSystemMinimal ConvertMEPSystemDataMinimal(MEPSystem mepSystem)
        {
            var cwMEPSystemMinimal = new CW_MEPSystemMinimal
            {
                BaseEquipmentUniqueId = mepSystem.BaseEquipment?.UniqueId,
                Elements = new List<string>()
            };

            if (mepSystem.BaseEquipmentConnector != null)
            {
                cwMEPSystemMinimal.BaseEquipmentConnectorId = mepSystem.BaseEquipmentConnector.Id;
            }

            foreach (Element memberElement in mepSystem.Elements)
            {
                cwMEPSystemMinimal.Elements.Add(memberElement.UniqueId);
            }

            return (CW_MEPSystemMinimal)SetElementMinimalData(cwMEPSystemMinimal, mepSystem);
        }

        /// <summary>
        /// GenLevel is stored as the level's unique id, or null when the view has no generating
        /// level.
        /// </summary>
        private static CW_ViewMinimal SetViewMinimalData(CW_ViewMinimal cwViewMinimal, View view)
        {
            cwViewMinimal = (CW_ViewMinimal)SetElementMinimalData(cwViewMinimal, view);

            cwViewMinimal.GenLevel = view.GenLevel?.UniqueId;
            cwViewMinimal.ViewName = view.ViewName;

            return cwViewMinimal;
        }

        /// <summary>
        /// Plan views reuse the minimal view fields unchanged.
        /// </summary>
        private static CW_ViewPlanMinimal SetViewPlanMinimalData(CW_ViewPlanMinimal cwViewPlanMinimal, ViewPlan viewPlan)
        {
            cwViewPlanMinimal = (CW_ViewPlanMinimal)SetViewMinimalData(cwViewPlanMinimal, viewPlan);

            return cwViewPlanMinimal;
        }

        /// <summary>
        /// Minimal project information carries only base identity fields.
        /// </summary>
        private static CW_ProjectInfoMinimal SetProjectInfoMinimalData(CW_ProjectInfoMinimal cwProjectInfoMinimal, ProjectInfo projectInfo)
        {
            cwProjectInfoMinimal = (CW_ProjectInfoMinimal)SetElementMinimalData(cwProjectInfoMinimal, projectInfo);

            return cwProjectInfoMinimal;
        }

        /// <summary>
        /// Minimal link types carry only base identity fields.
        /// </summary>
        private static CW_RevitLinkTypeMinimal SetRevitLinkTypeMinimalData(CW_RevitLinkTypeMinimal cwRevitLinkTypeMinimal, RevitLinkType revitLinkType)
        {
            cwRevitLinkTypeMinimal = (CW_RevitLinkTypeMinimal)SetElementMinimalData(cwRevitLinkTypeMinimal, revitLinkType);

            return cwRevitLinkTypeMinimal;
        }

        /// <summary>
        /// Minimal link instances carry only base identity fields, with no loaded flag.
        /// </summary>
        private static CW_RevitLinkInstanceMinimal SetRevitLinkInstanceMinimalData(CW_RevitLinkInstanceMinimal cwRevitLinkInstanceMinimal, RevitLinkInstance revitLinkInstance)
        {
            cwRevitLinkInstanceMinimal = (CW_RevitLinkInstanceMinimal)SetElementMinimalData(cwRevitLinkInstanceMinimal, revitLinkInstance);

            return cwRevitLinkInstanceMinimal;
        }

        /// <summary>
        /// Adds the level's elevations, in internal units, to the base identity fields.
        /// </summary>
        private static CW_LevelMinimal SetLevelMinimalData(CW_LevelMinimal cwLevelMinimal, Level level)
        {
            cwLevelMinimal = (CW_LevelMinimal)SetElementMinimalData(cwLevelMinimal, level);

            cwLevelMinimal.Elevation = level.Elevation;
            cwLevelMinimal.ProjectElevation = level.ProjectElevation;

            return cwLevelMinimal;
        }

        /// <summary>
        /// Minimal group types carry only base identity fields.
        /// </summary>
        private static CW_GroupTypeMinimal SetGroupTypeMinimalData(CW_GroupTypeMinimal cwGroupTypeMinimal, GroupType groupType)
        {
            cwGroupTypeMinimal = (CW_GroupTypeMinimal)SetElementMinimalData(cwGroupTypeMinimal, groupType);

            return cwGroupTypeMinimal;
        }

        /// <summary>
        /// A minimal group refers to its type by unique id.
        /// </summary>
        private static CW_GroupMinimal SetGroupMinimalData(CW_GroupMinimal cwGroupMinimal, Group group)
        {
            cwGroupMinimal = (CW_GroupMinimal)SetElementMinimalData(cwGroupMinimal, group);

            cwGroupMinimal.GroupTypeId = group.GroupType.UniqueId;

            return cwGroupMinimal;
        }

        /// <summary>
        /// Adds the family name to the base identity fields.
        /// </summary>
        private static CW_FamilySymbolMinimal SetFamilySymbolMinimalData(CW_FamilySymbolMinimal cwFamilySymbolMinimal, FamilySymbol familySymbol)
        {
            cwFamilySymbolMinimal = (CW_FamilySymbolMinimal)SetElementMinimalData(cwFamilySymbolMinimal, familySymbol);

            cwFamilySymbolMinimal.FamilyName = familySymbol.FamilyName;

            return cwFamilySymbolMinimal;
        }

        /// <summary>
        /// Minimal assembly types carry only base identity fields.
        /// </summary>
        private static CW_AssemblyTypeMinimal SetAssemblyTypeMinimalData(CW_AssemblyTypeMinimal cwAssemblyTypeMinimal, AssemblyType assemblyType)
        {
            cwAssemblyTypeMinimal = (CW_AssemblyTypeMinimal)SetElementMinimalData(cwAssemblyTypeMinimal, assemblyType);

            return cwAssemblyTypeMinimal;

        }

        /// <summary>
        /// Member ids become plain integers in a fresh list. An assembly with no members gets an
        /// empty list.
        /// </summary>
        private static CW_AssemblyInstanceMinimal SetAssemblyInstanceMinimalData(CW_AssemblyInstanceMinimal cwAssemblyInstanceMinimal, AssemblyInstance assemblyInstance)
        {
            cwAssemblyInstanceMinimal = (CW_AssemblyInstanceMinimal)SetElementMinimalData(cwAssemblyInstanceMinimal, assemblyInstance);

            cwAssemblyInstanceMinimal.AssemblyTypeName = assemblyInstance.AssemblyTypeName;

            cwAssemblyInstanceMinimal.MemberIds = new List<int>();

            foreach (ElementId id in assemblyInstance.GetMemberIds())
            {
                cwAssemblyInstanceMinimal.MemberIds.Add(id.IntegerValue);
            }

            return cwAssemblyInstanceMinimal;
        }
    }
}
