/*
 * Finds elements that touch a solid and returns them as minimal CW_ models. The solid is a
 * vertical cylinder, a sphere or a rotated box built from caller-supplied values, or the solid of
 * an existing element. Each public method builds one Solid and hands it to RunIntersectionFilter,
 * which tests it in every listed document together with the caller's filters and categories.
 * Results from the documents are concatenated in order, and elements the converter turns into null
 * are dropped.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Autodesk.Revit.DB;
using System.Windows.Media.Media3D;
using RevitInteractionContracts.MinimalModels;
using RevitInteractionContracts.Filtering;
using RevitInteractionContracts.RevitInteractors;
using RevitInteractionLibrary.Converters;
using RevitInteractionLibrary.Filtering;

namespace RevitInteractionLibrary.RevitInteractors
{
	public class IntersectionRevitInteractor : RevitInteractorBase, IIntersectionRevitInteractor
	{
		#region Public methods

		public IEnumerable<CW_ElementMinimal> GetVerticalCylinderIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D basePoint, double height, double radius)
		{
			// The base circle lies in the horizontal plane at basePoint.Z, made of two half arcs
			// joined end to end so the loop closes. Extruding along +Z by height puts the whole
			// cylinder above the base point.
			XYZ position = new XYZ(basePoint.X, basePoint.Y, basePoint.Z);
			List<CurveLoop> loops = new List<CurveLoop>();
			CurveLoop circleLoop = new CurveLoop();
			circleLoop.Append(Arc.Create(position, radius, 0, Math.PI, XYZ.BasisX, XYZ.BasisY));
			circleLoop.Append(Arc.Create(position, radius, Math.PI, 2 * Math.PI, XYZ.BasisX, XYZ.BasisY));
			loops.Add(circleLoop);
			Solid Geometry = GeometryCreationUtilities.CreateExtrusionGeometry(loops, XYZ.BasisZ, height);

			List<Element> elements = RunIntersectionFilter(documentTitles, categoryNames, filters, Geometry);

			List<CW_ElementMinimal> retVal = new List<CW_ElementMinimal>();
			if (elements != null)
			{
				foreach (Element element in elements)
				{
					CW_ElementMinimal cwElement = RvtToCwConverter.ConvertElementToCW_ElementMinimal(element);
					if (cwElement != null)
					{
						retVal.Add(cwElement);
					}
				}
			}
			return retVal;
		}

		public IEnumerable<CW_ElementMinimal> GetSphereIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D centerPoint, double radius)
		{
			XYZ center = new XYZ(centerPoint.X, centerPoint.Y, centerPoint.Z);
			Frame frame = new Frame(center, XYZ.BasisX, XYZ.BasisY, XYZ.BasisZ);
			// The arc passes through three points, running from the bottom pole to the top pole
			// through the +X side, a half circle in the XZ plane. For center (0,0,0) and radius 2
			// it goes from (0,0,-2) to (0,0,2) through (2,0,0), and the line down the Z axis
			// closes the half disc.
			Arc arc = Arc.Create(center - (radius * XYZ.BasisZ), center + (radius * XYZ.BasisZ), center + (radius * XYZ.BasisX));
			Line line = Line.CreateBound(arc.GetEndPoint(1), arc.GetEndPoint(0));
			CurveLoop profile = new CurveLoop();
			profile.Append(arc);
			profile.Append(line);
			List<CurveLoop> profiles = new List<CurveLoop>(1) { profile };

			// Turning the half disc a full circle about the frame's Z axis, which passes through
			// the center, sweeps out the sphere.
			Solid geometry = GeometryCreationUtilities.CreateRevolvedGeometry(frame, profiles, 0, 2 * Math.PI);

			List<Element> elements = RunIntersectionFilter(documentTitles, categoryNames, filters, geometry);

			List<CW_ElementMinimal> retVal = new List<CW_ElementMinimal>();
			if (elements != null)
			{
				foreach (Element element in elements)
				{
					CW_ElementMinimal cwElement = RvtToCwConverter.ConvertElementToCW_ElementMinimal(element);
					if (cwElement != null)
					{
						retVal.Add(cwElement);
					}
				}
			}
			return retVal;
		}

		/// <summary>
		/// A box standing on basePoint (the middle of its base), length along X and width along Y
		/// once turned by boxRotation radians about the vertical through basePoint.
		/// </summary>
		public IEnumerable<CW_ElementMinimal> GetBoxIntersectingElementsMinimal(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Point3D basePoint, double length, double width, double height, double boxRotation)
		{
			XYZ position = new XYZ(basePoint.X, basePoint.Y, basePoint.Z);
			// For boxRotation 0, length 4 and width 2 the half vectors are (2,0,0) and (0,1,0),
			// giving corners (-2,-1), (2,-1), (2,1) and (-2,1) about the base point,
			// counterclockwise.
			XYZ alongLength = new XYZ(Math.Cos(boxRotation), Math.Sin(boxRotation), 0) * (length / 2);
			XYZ alongWidth = new XYZ(-Math.Sin(boxRotation), Math.Cos(boxRotation), 0) * (width / 2);
			List<XYZ> corners = new List<XYZ>
			{
				position - alongLength - alongWidth, position + alongLength - alongWidth,
				position + alongLength + alongWidth, position - alongLength + alongWidth
			};
			CurveLoop rectangle = new CurveLoop();
			for (int i = 0; i < corners.Count; i++)
			{
				// The modulo makes the last edge run from the fourth corner back to the first,
				// closing the loop.
				rectangle.Append(Line.CreateBound(corners[i], corners[(i + 1) % corners.Count]));
			}
			Solid geometry = GeometryCreationUtilities.CreateExtrusionGeometry(new List<CurveLoop> { rectangle }, XYZ.BasisZ, height);

			List<CW_ElementMinimal> retVal = new List<CW_ElementMinimal>();
			// RunIntersectionFilter returns a list it creates itself, so no null check is needed
			// here.
			foreach (Element element in RunIntersectionFilter(documentTitles, categoryNames, filters, geometry))
			{
				CW_ElementMinimal cwElement = RvtToCwConverter.ConvertElementToCW_ElementMinimal(element);
				if (cwElement != null)
				{
					retVal.Add(cwElement);
				}
			}
			return retVal;
		}

		/// <summary>
		/// Every document that holds an element with this id supplies a search volume: the first
		/// Solid found in that element's instance geometry, searched across all listed documents. A
		/// match in two documents therefore adds two searches' results. Elements whose fine
		/// geometry has no GeometryInstance contribute nothing.
		/// </summary>
		public IEnumerable<CW_ElementMinimal> GetElementIntersectionFilter(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, string id)
		{
			List<CW_ElementMinimal> retVal = new List<CW_ElementMinimal>();
			foreach (var documentTitle in documentTitles)
			{
				Document document = GetDocument(documentTitle);
				Element element = GetElement(document, id);
				if (element != null)
				{
					GeometryElement geomElement = element.get_Geometry(new Options() { DetailLevel = ViewDetailLevel.Fine });
					foreach (GeometryObject gObj in geomElement)
					{
						GeometryInstance gInst = gObj as GeometryInstance;
						if (gInst != null)
						{
							// Only the first instance geometry object is examined; if it is not a
							// Solid, the instance is skipped.
							Solid geometrySolid = gInst.GetInstanceGeometry().First() as Solid;
							if (geometrySolid != null)
							{
								List<Element> elements = RunIntersectionFilter(documentTitles, categoryNames, filters, geometrySolid);
								if (elements == null) break;
								foreach (Element elem in elements)
								{
									CW_ElementMinimal cwElem = RvtToCwConverter.ConvertElementToCW_ElementMinimal(elem);
									if (cwElem != null)
									{
										retVal.Add(cwElem);
									}
								}
								// Stops after the first usable instance, so each matching element
								// leads to one search.
								break;
							}
						}
					}
				}
			}
			return retVal;
		}
		#endregion

		#region RevitInteractionLibrary

		#region Private methods

		/// <summary>
		/// Builds the caller's filter per document with FilterUtils, ANDs it with an
		/// intersects-solid test, and collects the matches over the whole document. The same solid
		/// is reused for every document and tested in each one's own coordinates.
		/// </summary>
		private List<Element> RunIntersectionFilter(IEnumerable<string> documentTitles, IEnumerable<string> categoryNames, IEnumerable<Filter> filters, Solid Geometry)
		{
			List<Element> elements = new List<Element>();
			foreach (var documentTitle in documentTitles)
			{
				Document document = GetDocument(documentTitle);
				ElementFilter elementFilter = FilterUtils.FiltersToElementFilter(document, filters, categoryNames);

				ElementIntersectsSolidFilter intersectsFilter = new ElementIntersectsSolidFilter(Geometry);
				LogicalAndFilter andFilter = new LogicalAndFilter(elementFilter, intersectsFilter);
				FilteredElementCollector collector = new FilteredElementCollector(document).WherePasses(andFilter);
				elements.AddRange(collector);
			}
			return elements;
		}

		#endregion

		#endregion
	}
}
