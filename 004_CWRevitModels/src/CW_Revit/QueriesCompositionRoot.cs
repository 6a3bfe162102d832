/*
 * Binds the add-in's query handlers in LightInject, each to IQueryHandler<TQuery, TResult>, where
 * TResult is what the handler hands back to its caller. A caller resolves by that exact closed
 * type, so both type arguments must match: IQueryHandler<ElementIdQuery, CW_Element> finds
 * ElementIdQueryHandler, while IQueryHandler<ElementIdQuery, List<CW_Element>> finds nothing here.
 * Every binding uses PerContainerLifetime, so each handler is created once on first resolve and
 * shared after that. Many model areas are served at several levels of detail, full CW_ models,
 * Light and Minimal, and each level needs its own query type.
 */
using CW_Revit.Models.AssemblyInstances;
using CW_Revit.Models.AssemblyTypes;
using CW_Revit.Models.Categories;
using CW_Revit.Models.Definitions;
using CW_Revit.Models.Documents;
using CW_Revit.Models.Elements;
using CW_Revit.Models.ExtensibleStorage;
using CW_Revit.Models.FamilyInstances;
using CW_Revit.Models.FamilyInstanceSpatialElements;
using CW_Revit.Models.FamilySymbols;
using CW_Revit.Models.Filters;
using CW_Revit.Models.Groups;
using CW_Revit.Models.GroupTypes;
using CW_Revit.Models.Intersection;
using CW_Revit.Models.Levels;
using CW_Revit.Models.Parameters;
using CW_Revit.Models.ProjectInfo;
using CW_Revit.Models.RevitLinkInstances;
using CW_Revit.Models.SpatialElements;
using CW_Revit.Models.Views;
using LightInject;
using RevitInteractionContracts;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.Query;
using RevitInteractionContracts.Response;
using System.Collections.Generic;

namespace CW_Revit
{
    /// <summary>
    /// Keeps no state of its own; its whole effect is the set of registrations added when Compose
    /// runs, and no handler exists until it is first resolved.
    /// </summary>
    public class QueriesCompositionRoot : ICompositionRoot
    {
       
        /// <summary>
        /// Registrations are grouped by model area only for reading; each query type appears once
        /// with a single result type, so the order of the calls does not change which handler a
        /// caller receives.
        /// </summary>
        public void Compose(IServiceRegistry serviceRegistry)
        {
            //AssemblyInstance
            serviceRegistry.Register<IQueryHandler<AssemblyInstanceByTypeLightQuery, List<CW_AssemblyInstanceLight>>,
                AssemblyInstanceByTypeLightQueryHandler>(new PerContainerLifetime());
            // This query's result is a list of CreateAssemblyInstanceResponse rather than a model,
            // and registering it as a query handler is what lets it hand a result back, since the
            // command registrations carry no result type.
            serviceRegistry.Register<IQueryHandler<PostAssemblyInstanceQuery, List<CreateAssemblyInstanceResponse>>,
                PostAssemblyInstanceQueryHandler>(new PerContainerLifetime());
            // A separate query type from the Light one above is needed because the service key is
            // the query type plus the result type, and the two results differ.
            serviceRegistry.Register<IQueryHandler<AssemblyInstanceByTypeMinimalQuery, List<CW_AssemblyInstanceMinimal>>,
                AssemblyInstanceByTypeMinimalQueryHandler>(new PerContainerLifetime());
            //AssemblyType
            serviceRegistry.Register<IQueryHandler<AssemblyTypeLightQuery, List<CW_AssemblyTypeLight>>,
                AssemblyTypeLightQueryHandler>(new PerContainerLifetime());
            //Category
            serviceRegistry.Register<IQueryHandler<CategoryQuery, List<CW_Category>>,
                CategoryQueryHandler>(new PerContainerLifetime());
            
            //Definition
            serviceRegistry.Register<IQueryHandler<DefinitionGuidQuery, CW_ExternalDefinition>,
                DefinitionGuidQueryHandler>(new PerContainerLifetime());
            // The three single-definition lookups return different types, CW_ExternalDefinition,
            // CW_InternalDefinition and CW_Definition, so a caller must ask for the exact type
            // listed; IQueryHandler<DefinitionGuidQuery, CW_Definition> would not match the
            // registration above.
            serviceRegistry.Register<IQueryHandler<DefinitionIdQuery, CW_InternalDefinition>,
                DefinitionIdQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<DefinitionNameQuery, CW_Definition>,
                DefinitionNameQueryHandler>(new PerContainerLifetime());
            // From here to the end of the Definition group every query returns
            // List<CW_Definition>, so these handlers are told apart by the query type alone.
            serviceRegistry.Register<IQueryHandler<AllTypeDefinitionsQuery, List<CW_Definition>>,
                AllTypeDefinitionsQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<AllInstanceDefinitionsQuery, List<CW_Definition>>,
                AllInstanceDefinitionsQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<AllBuiltInParameterDefinitionsQuery, List<CW_Definition>>,
                AllBuiltInParameterDefinitionsQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<DefinitionsWithinCategoriesQuery, List<CW_Definition>>,
                DefinitionsWithinCategoriesQueryHandler>(new PerContainerLifetime());
            //Document
            serviceRegistry.Register<IQueryHandler<DocumentQuery, List<CW_Document>>,
                DocumentQueryHandler>(new PerContainerLifetime());
            //Element
            serviceRegistry.Register<IQueryHandler<ElementQuery, List<CW_Element>>,
                ElementQueryHandler>(new PerContainerLifetime());
            // Returns one CW_Element rather than a list, unlike ElementQuery just above.
            serviceRegistry.Register<IQueryHandler<ElementIdQuery, CW_Element>,
                ElementIdQueryHandler>(new PerContainerLifetime());
            // Like PostAssemblyInstanceQuery, this returns a list of response objects rather than
            // element models; CreateFamilyInstanceQuery, CreateGroupQuery and SetParameterQuery
            // further down follow the same pattern.
            serviceRegistry.Register<IQueryHandler<MoveElementQuery, List<MoveElementResponse>>,
                MoveElementQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<ElementLightQuery, List<CW_ElementLight>>,
                ElementLightQueryHandler>(new PerContainerLifetime());
            // Intersection by element here yields Light models, while the Intersection group
            // further down returns Minimal models, including ElementIntersectionQuery.
            serviceRegistry.Register<IQueryHandler<GetIntersectingElementsQuery, List<CW_ElementLight>>,
                GetIntersectingElementsQueryHandler>(new PerContainerLifetime());
            // Answers with a single CW_ElementLight instead of a list.
            serviceRegistry.Register<IQueryHandler<ElementTypeQuery, CW_ElementLight>,
                ElementTypeQueryHandler>(new PerContainerLifetime());
            // Returns only a CW_Location, not an element model carrying it.
            serviceRegistry.Register<IQueryHandler<ElementLocationQuery, CW_Location>,
                ElementLocationQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<ElementsInCategoriesQuery, List<CW_ElementLight>>,
                ElementsInCategoriesQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<ElementMinimalQuery, List<CW_ElementMinimal>>,
                ElementMinimalQueryHandler>(new PerContainerLifetime());
            // Filtering by category type yields Minimal models, whereas FilterQuery below yields
            // Light ones.
            serviceRegistry.Register<IQueryHandler<FilterElementByCategoryTypeQuery, List<CW_ElementMinimal>>,
                FilterElementByCategoryTypeQueryHandler>(new PerContainerLifetime());
            // WorksharingStatusQuery also returns a list of response objects, one type per call,
            // rather than element models.
            serviceRegistry.Register<IQueryHandler<WorksharingStatusQuery, List<WorksharingStatusResponse>>,
                WorksharingStatusQueryHandler>(new PerContainerLifetime());
            //ExtensibleStorage
            serviceRegistry.Register<IQueryHandler<ExtensibleStorageQuery, object>,
                ExtensibleStorageQueryHandler>(new PerContainerLifetime());
            //SchemaExistsQuery
            serviceRegistry.Register<IQueryHandler<SchemaExistsQuery, bool>,
                SchemaExistsQueryHandler>(new PerContainerLifetime());
            //FamilyInstance
            serviceRegistry.Register<IQueryHandler<FamilyInstanceQuery, List<CW_FamilyInstance>>,
                FamilyInstanceQueryHandler>(new PerContainerLifetime());
            // The FamilyInstance group offers lookups by symbol id at three levels: full
            // CW_FamilyInstance here, Light and Minimal further down.
            serviceRegistry.Register<IQueryHandler<FamilyInstanceBySymbolIdQuery, List<CW_FamilyInstance>>,
                FamilyInstanceBySymbolIdQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<FamilyInstanceLightBySymbolIdQuery, List<CW_FamilyInstanceLight>>,
                FamilyInstanceLightBySymbolIdQueryHandler>(new PerContainerLifetime());
            // Another query that returns a response list rather than instance models, so the
            // caller learns the outcome through CreateFamilyInstanceResponse.
            serviceRegistry.Register<IQueryHandler<CreateFamilyInstanceQuery, List<CreateFamilyInstanceResponse>>,
                CreateFamilyInstanceQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<FamilyInstanceLightQuery, List<CW_FamilyInstanceLight>>,
                FamilyInstanceLightQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<FamilyInstanceMinimalBySymbolIdQuery, List<CW_FamilyInstanceMinimal>>,
                FamilyInstanceMinimalBySymbolIdQueryHandler>(new PerContainerLifetime());
            //FamilyInstanceSpatialElement
            serviceRegistry.Register<IQueryHandler<FamilyInstanceSpatialElementQuery, List<CW_FamilyInstanceLight>>,
                FamilyInstanceSpatialElementQueryHandler>(new PerContainerLifetime());
            // Both spatial-element variants return CW_FamilyInstanceLight, so a caller that needs
            // full CW_FamilyInstance models must use FamilyInstanceQuery or
            // FamilyInstanceBySymbolIdQuery instead.
            serviceRegistry.Register<IQueryHandler<FamilyInstanceSpatialElementByFamilySymbolIdsQuery, List<CW_FamilyInstanceLight>>,
                FamilyInstanceSpatialElementByFamilySymbolIdsQueryHandler>(new PerContainerLifetime());
            //FamilySymbol
            serviceRegistry.Register<IQueryHandler<FamilySymbolQuery, List<CW_FamilySymbol>>,
                FamilySymbolQueryHandler>(new PerContainerLifetime());
            // Answers with one bool rather than a list of instances.
            serviceRegistry.Register<IQueryHandler<FamilySymbolHasInstancesQuery, bool>,
                FamilySymbolHasInstancesQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<FamilySymbolLightQuery, List<CW_FamilySymbolLight>>,
                FamilySymbolLightQueryHandler>(new PerContainerLifetime());
            //Filter
            serviceRegistry.Register<IQueryHandler<FilterQuery, List<CW_ElementLight>>,
                FilterQueryHandler>(new PerContainerLifetime());
            // Minimal counterpart of FilterQuery; both exist because the result type is part of
            // the service key.
            serviceRegistry.Register<IQueryHandler<FilterMinimalQuery, List<CW_ElementMinimal>>,
                FilterMinimalQueryHandler>(new PerContainerLifetime());
            //Group
            serviceRegistry.Register<IQueryHandler<GroupLightQuery, List<CW_GroupLight>>,
                GroupLightQueryHandler>(new PerContainerLifetime());
            // Returns a list of CreateGroupResponse, again a response list rather than group
            // models.
            serviceRegistry.Register<IQueryHandler<CreateGroupQuery, List<CreateGroupResponse>>,
                CreateGroupQueryHandler>(new PerContainerLifetime());
            // Group lookups by group type come in Light and Minimal forms, each with its own query
            // type.
            serviceRegistry.Register<IQueryHandler<GroupByGroupTypeLightQuery, List<CW_GroupLight>>,
                GroupByGroupTypeLightQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<GroupByGroupTypeMinimalQuery, List<CW_GroupMinimal>>,
                GroupByGroupTypeMinimalQueryHandler>(new PerContainerLifetime());
            //GroupType
            serviceRegistry.Register<IQueryHandler<GroupTypeLightQuery, List<CW_GroupTypeLight>>,
                GroupTypeLightQueryHandler>(new PerContainerLifetime());
            //Intersection                                
            serviceRegistry.Register<IQueryHandler<VerticalCylinderIntersectionMinimalQuery, List<CW_ElementMinimal>>,
                VerticalCylinderIntersectionMinimalQueryHandler>(new PerContainerLifetime());
            // Every registration in the Intersection group returns List<CW_ElementMinimal>,
            // whatever the shape of the test volume, cylinder, sphere, element or box.
            serviceRegistry.Register<IQueryHandler<SphereIntersectionMinimalQuery, List<CW_ElementMinimal>>,
                SphereIntersectionMinimalQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<ElementIntersectionQuery, List<CW_ElementMinimal>>,
                ElementIntersectionQueryHandler>(new PerContainerLifetime());
            // Last of the intersection queries; its result type matches the three above, so the
            // caller can handle all four results the same way.
            serviceRegistry.Register<IQueryHandler<BoxIntersectionQuery, List<CW_ElementMinimal>>,
                BoxIntersectionQueryHandler>(new PerContainerLifetime());            
            //Level
            serviceRegistry.Register<IQueryHandler<LevelQuery, List<CW_Level>>,
                LevelQueryHandler>(new PerContainerLifetime());
            // Returns one CW_LevelLight rather than a list, so resolving it with
            // List<CW_LevelLight> finds no handler.
            serviceRegistry.Register<IQueryHandler<MatchingLevelQuery, CW_LevelLight>,
                MatchingLevelQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<LevelLightQuery, List<CW_LevelLight>>,
                LevelLightQueryHandler>(new PerContainerLifetime());
            // Returns a bare int instead of a level model, so callers needing level data must
            // issue a second query with that value.
            serviceRegistry.Register<IQueryHandler<ElementLevelIdQuery, int>,
                ElementLevelIdQueryHandler>(new PerContainerLifetime());
            // Unlike ElementLevelIdQuery, this one answers with a CW_LevelLight model.
            serviceRegistry.Register<IQueryHandler<ElementLevelInCurrentDocumentLightQuery, CW_LevelLight>,
                ElementLevelInCurrentDocumentLightQueryHandler>(new PerContainerLifetime());
            //Parameter
            serviceRegistry.Register<IQueryHandler<SetParameterQuery, List<SetParameterResponse>>,
                SetParameterQueryHandler>(new PerContainerLifetime());
            // ParameterQuery, ParameterByDefinitionQuery and ParameterNameQuery each return a
            // single CW_Parameter, while the other parameter queries here return lists.
            serviceRegistry.Register<IQueryHandler<ParameterQuery, CW_Parameter>,
                ParameterQueryHandler>(new PerContainerLifetime());
            // Returns a list of CW_Parameter, not one value, for the variations of a parameter.
            serviceRegistry.Register<IQueryHandler<ParameterValueVariationsQuery, List<CW_Parameter>>,
                ParameterValueVariationsQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<ParameterByDefinitionQuery, CW_Parameter>,
                ParameterByDefinitionQueryHandler>(new PerContainerLifetime());
            // Element-wide parameter reads return List<CW_Parameter>, as do the symbol, space and
            // room parameter queries.
            serviceRegistry.Register<IQueryHandler<ElementParametersQuery, List<CW_Parameter>>,
                ElementParametersQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<ParameterNameQuery, CW_Parameter>,
                ParameterNameQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<SymbolInstanceParametersQuery, List<CW_Parameter>>,
                SymbolInstanceParametersQueryHandler>(new PerContainerLifetime());
            // The result type is written fully qualified because RevitInteractionContracts.Enums
            // is not among the imported namespaces; the handler answers with a CW_StorageType
            // value, not a model.
            serviceRegistry.Register<IQueryHandler<BuiltInParameterStorageTypeQuery, RevitInteractionContracts.Enums.CW_StorageType>,
                BuiltInParameterStorageTypeQueryHandler>(new PerContainerLifetime());
            //ProjectInfo
            serviceRegistry.Register<IQueryHandler<ProjectInfoQuery, CW_ProjectInfo>,
                ProjectInfoQueryHandler>(new PerContainerLifetime());
            //RevitLinkInstance
            serviceRegistry.Register<IQueryHandler<RevitLinkInstanceQuery, List<CW_RevitLinkInstance>>,
                RevitLinkInstanceQueryHandler>(new PerContainerLifetime());
            //SpacialElements
            serviceRegistry.Register<IQueryHandler<SpatialElementLightQuery, List<CW_SpatialElementLight>>,
                SpatialElementLightQueryHandler>(new PerContainerLifetime());
            // Spatial elements are offered as Light and Minimal models, each with its own query
            // type.
            serviceRegistry.Register<IQueryHandler<SpatialElementMinimalQuery, List<CW_SpatialElementMinimal>>,
                SpatialElementMinimalQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<SpaceParametersQuery, List<CW_Parameter>>,
                SpaceParametersQueryHandler>(new PerContainerLifetime());
            // Room and space parameter reads share the CW_Parameter list result, differing only in
            // query type.
            serviceRegistry.Register<IQueryHandler<RoomParametersQuery, List<CW_Parameter>>,
                RoomParametersQueryHandler>(new PerContainerLifetime());
            // Room and space number filters return plain strings rather than element models.
            serviceRegistry.Register<IQueryHandler<FilterElementsByRoomNumberQuery, List<string>>,
                FilterElementsByRoomNumberQueryHandler>(new PerContainerLifetime());
            serviceRegistry.Register<IQueryHandler<FilterElementsBySpaceNumberQuery, List<string>>,
                FilterElementsBySpaceNumberQueryHandler>(new PerContainerLifetime());
            // Returns a single string for one element, in contrast to the string lists of the two
            // filters above.
            serviceRegistry.Register<IQueryHandler<ElementRoomNumberQuery, string>,
                ElementRoomNumberQueryHandler>(new PerContainerLifetime());
            // Space counterpart of ElementRoomNumberQuery, also resolved by a single string
            // result.
            serviceRegistry.Register<IQueryHandler<ElementSpaceNumberQuery, string>,
               ElementSpaceNumberQueryHandler>(new PerContainerLifetime());
            //View
            serviceRegistry.Register<IQueryHandler<ViewPlanQuery, List<CW_ViewPlan>>,
                ViewPlanQueryHandler>(new PerContainerLifetime());
            // The active view comes as a full CW_View here and as a CW_ViewLight in the Light
            // group below.
            serviceRegistry.Register<IQueryHandler<ActiveViewQuery, CW_View>,
                ActiveViewQueryHandler>(new PerContainerLifetime());
            //Light
            serviceRegistry.Register<IQueryHandler<ViewPlanLightQuery, List<CW_ViewPlanLight>>,
                ViewPlanLightQueryHandler>(new PerContainerLifetime());
            // Pairs with ViewPlanLightQuery, so both the plan views and the active view can be
            // fetched in Light form.
            serviceRegistry.Register<IQueryHandler<ActiveViewLightQuery, CW_ViewLight>,
                ActiveViewLightQueryHandler>(new PerContainerLifetime());
        }
    }
}
