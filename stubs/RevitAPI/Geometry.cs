// Revit API stand-in (see RevitAPI.cs): points, vectors, transforms, curves and solids. Solids are
// extrusions and revolutions of curve loops (curves are tessellated), tested point by point, which is
// what the intersection filters need.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace Autodesk.Revit.DB
{
    public class XYZ
    {
        public XYZ() : this(0, 0, 0) { }
        public XYZ(double x, double y, double z) { X = x; Y = y; Z = z; }

        public double X { get; }
        public double Y { get; }
        public double Z { get; }
        public double this[int index] => index == 0 ? X : index == 1 ? Y : Z;

        public static XYZ Zero => new XYZ(0, 0, 0);
        public static XYZ BasisX => new XYZ(1, 0, 0);
        public static XYZ BasisY => new XYZ(0, 1, 0);
        public static XYZ BasisZ => new XYZ(0, 0, 1);

        public static XYZ operator +(XYZ a, XYZ b) => new XYZ(a.X + b.X, a.Y + b.Y, a.Z + b.Z);
        public static XYZ operator -(XYZ a, XYZ b) => new XYZ(a.X - b.X, a.Y - b.Y, a.Z - b.Z);
        public static XYZ operator -(XYZ a) => new XYZ(-a.X, -a.Y, -a.Z);
        public static XYZ operator *(double s, XYZ a) => new XYZ(s * a.X, s * a.Y, s * a.Z);
        public static XYZ operator *(XYZ a, double s) => s * a;
        public static XYZ operator /(XYZ a, double s) => new XYZ(a.X / s, a.Y / s, a.Z / s);

        public XYZ Add(XYZ source) => this + source;
        public XYZ Subtract(XYZ source) => this - source;
        public double DotProduct(XYZ source) => X * source.X + Y * source.Y + Z * source.Z;
        public XYZ CrossProduct(XYZ s) => new XYZ(Y * s.Z - Z * s.Y, Z * s.X - X * s.Z, X * s.Y - Y * s.X);
        public double GetLength() => Math.Sqrt(DotProduct(this));
        public double DistanceTo(XYZ source) => (this - source).GetLength();
        public XYZ Normalize() { var l = GetLength(); return l == 0 ? Zero : this / l; }
        public bool IsZeroLength() => GetLength() < 1e-9;
        public bool IsAlmostEqualTo(XYZ source) => DistanceTo(source) < 1e-9;

        /// <summary>Angle from this vector to right, counterclockwise about normal, in [0, 2π).</summary>
        public double AngleOnPlaneTo(XYZ right, XYZ normal)
        {
            var n = normal.Normalize();
            var a = this - n.DotProduct(this) * n;
            var b = right - n.DotProduct(right) * n;
            var angle = Math.Atan2(n.DotProduct(a.CrossProduct(b)), a.DotProduct(b));
            return angle < 0 ? angle + 2 * Math.PI : angle;
        }

        internal static XYZ RotateAboutVertical(XYZ point, XYZ axisPoint, double angle)
        {
            double dx = point.X - axisPoint.X, dy = point.Y - axisPoint.Y;
            double c = Math.Cos(angle), s = Math.Sin(angle);
            return new XYZ(axisPoint.X + c * dx - s * dy, axisPoint.Y + s * dx + c * dy, point.Z);
        }

        public override string ToString() => "(" + X + ", " + Y + ", " + Z + ")";
    }

    public class UV
    {
        public UV() { }
        public UV(double u, double v) { U = u; V = v; }
        public double U { get; }
        public double V { get; }
        public override string ToString() => "(" + U + ", " + V + ")";
    }

    public class Transform
    {
        private Transform(XYZ origin, XYZ x, XYZ y, XYZ z) { Origin = origin; BasisX = x; BasisY = y; BasisZ = z; }

        public XYZ Origin { get; }
        public XYZ BasisX { get; }
        public XYZ BasisY { get; }
        public XYZ BasisZ { get; }

        public static Transform CreateTranslation(XYZ vector) => new Transform(vector, XYZ.BasisX, XYZ.BasisY, XYZ.BasisZ);

        /// <summary>A placement turned about Z; a mirrored one has its X axis reversed.</summary>
        internal static Transform Create(XYZ origin, double rotation, bool mirrored)
        {
            var x = new XYZ(Math.Cos(rotation), Math.Sin(rotation), 0);
            var y = new XYZ(-Math.Sin(rotation), Math.Cos(rotation), 0);
            return new Transform(origin, mirrored ? -x : x, y, XYZ.BasisZ);
        }

        public XYZ OfVector(XYZ v) => v.X * BasisX + v.Y * BasisY + v.Z * BasisZ;
        public XYZ OfPoint(XYZ p) => Origin + OfVector(p);
    }

    public class Options
    {
        public ViewDetailLevel DetailLevel { get; set; } = ViewDetailLevel.Medium;
    }

    public abstract class GeometryObject { }

    public class Point : GeometryObject
    {
        private Point(XYZ coord) { Coord = coord; }
        public XYZ Coord { get; }
        public static Point Create(XYZ coord) => new Point(coord);
    }

    public abstract class Curve : GeometryObject
    {
        public abstract XYZ GetEndPoint(int index);
        internal abstract IList<XYZ> Tessellate();

        /// <summary>The point at a parameter; the stand-in knows only normalized parameters (0 to 1).</summary>
        public abstract XYZ Evaluate(double parameter, bool normalized);
    }

    public class Line : Curve
    {
        private readonly XYZ m_start, m_end;
        private Line(XYZ start, XYZ end) { m_start = start; m_end = end; }

        public static Line CreateBound(XYZ endpoint1, XYZ endpoint2)
        {
            if (endpoint1.IsAlmostEqualTo(endpoint2)) throw new Exceptions.ArgumentException("The line is too short.");
            return new Line(endpoint1, endpoint2);
        }

        public XYZ Origin => m_start;
        public XYZ Direction => (m_end - m_start).Normalize();
        public double Length => (m_end - m_start).GetLength();
        public override XYZ GetEndPoint(int index) => index == 0 ? m_start : m_end;
        internal override IList<XYZ> Tessellate() => new List<XYZ> { m_start, m_end };
        public override XYZ Evaluate(double parameter, bool normalized) => m_start + parameter * (m_end - m_start);
    }

    public class Arc : Curve
    {
        private Arc(XYZ center, double radius, double start, double end, XYZ xAxis, XYZ yAxis)
        {
            Center = center; Radius = radius; m_start = start; m_end = end; XDirection = xAxis.Normalize(); YDirection = yAxis.Normalize();
        }

        private readonly double m_start, m_end;
        public XYZ Center { get; }
        public double Radius { get; }
        public XYZ XDirection { get; }
        public XYZ YDirection { get; }

        public static Arc Create(XYZ center, double radius, double startAngle, double endAngle, XYZ xAxis, XYZ yAxis)
        {
            if (radius <= 0 || endAngle <= startAngle) throw new Exceptions.ArgumentException("The arc is not valid.");
            return new Arc(center, radius, startAngle, endAngle, xAxis, yAxis);
        }

        /// <summary>The arc from end0 to end1 through pointOnArc.</summary>
        public static Arc Create(XYZ end0, XYZ end1, XYZ pointOnArc)
        {
            XYZ ab = end1 - end0, ac = pointOnArc - end0, n = ab.CrossProduct(ac);
            if (n.IsZeroLength()) throw new Exceptions.ArgumentException("The points are on one line.");
            var center = end0 + (ac.DotProduct(ac) * n.CrossProduct(ab) + ab.DotProduct(ab) * ac.CrossProduct(n)) / (2 * n.DotProduct(n));
            var radius = (end0 - center).GetLength();
            var x = (end0 - center).Normalize();
            var y = n.Normalize().CrossProduct(x);
            double Angle(XYZ p)
            {
                var a = Math.Atan2((p - center).DotProduct(y), (p - center).DotProduct(x));
                return a <= 0 ? a + 2 * Math.PI : a;
            }
            if (Angle(pointOnArc) > Angle(end1)) y = -y;
            return new Arc(center, radius, 0, Angle(end1), x, y);
        }

        private XYZ At(double angle) => Center + Radius * (Math.Cos(angle) * XDirection + Math.Sin(angle) * YDirection);
        public override XYZ GetEndPoint(int index) => At(index == 0 ? m_start : m_end);
        public override XYZ Evaluate(double parameter, bool normalized) => At(m_start + parameter * (m_end - m_start));

        internal override IList<XYZ> Tessellate()
        {
            const int steps = 32;
            return Enumerable.Range(0, steps + 1).Select(i => At(m_start + (m_end - m_start) * i / steps)).ToList();
        }
    }

    public class CurveLoop : IEnumerable<Curve>
    {
        private readonly List<Curve> m_curves = new List<Curve>();
        public void Append(Curve curve) => m_curves.Add(curve);
        public IEnumerator<Curve> GetEnumerator() => m_curves.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();

        internal List<XYZ> Polygon()
        {
            var points = new List<XYZ>();
            foreach (var curve in m_curves)
                foreach (var p in curve.Tessellate())
                    if (points.Count == 0 || !points[points.Count - 1].IsAlmostEqualTo(p)) points.Add(p);
            return points;
        }
    }

    public class Frame
    {
        public Frame(XYZ origin, XYZ basisX, XYZ basisY, XYZ basisZ) { Origin = origin; BasisX = basisX; BasisY = basisY; BasisZ = basisZ; }
        public XYZ Origin { get; }
        public XYZ BasisX { get; }
        public XYZ BasisY { get; }
        public XYZ BasisZ { get; }
    }

    /// <summary>A closed volume: a bounding box and a point test.</summary>
    public class Solid : GeometryObject
    {
        private readonly Func<XYZ, bool> m_contains;

        internal Solid(XYZ min, XYZ max, Func<XYZ, bool> contains) { Min = min; Max = max; m_contains = contains; }

        internal XYZ Min { get; }
        internal XYZ Max { get; }

        internal bool Contains(XYZ p) =>
            p.X >= Min.X - 1e-9 && p.X <= Max.X + 1e-9 && p.Y >= Min.Y - 1e-9 && p.Y <= Max.Y + 1e-9
            && p.Z >= Min.Z - 1e-9 && p.Z <= Max.Z + 1e-9 && m_contains(p);

        internal Solid Translated(XYZ offset) => new Solid(Min + offset, Max + offset, p => m_contains(p - offset));

        /// <summary>True when a point of the overlap of the two boxes lies in both solids (sampled on a grid).</summary>
        internal bool Intersects(Solid other)
        {
            var lo = new XYZ(Math.Max(Min.X, other.Min.X), Math.Max(Min.Y, other.Min.Y), Math.Max(Min.Z, other.Min.Z));
            var hi = new XYZ(Math.Min(Max.X, other.Max.X), Math.Min(Max.Y, other.Max.Y), Math.Min(Max.Z, other.Max.Z));
            if (lo.X > hi.X || lo.Y > hi.Y || lo.Z > hi.Z) return false;
            const int n = 12;
            for (var i = 0; i <= n; i++)
                for (var j = 0; j <= n; j++)
                    for (var k = 0; k <= n; k++)
                    {
                        var p = new XYZ(lo.X + (hi.X - lo.X) * i / n, lo.Y + (hi.Y - lo.Y) * j / n, lo.Z + (hi.Z - lo.Z) * k / n);
                        if (Contains(p) && other.Contains(p)) return true;
                    }
            return false;
        }

        internal static bool InPolygon(IList<double[]> polygon, double x, double y)
        {
            var inside = false;
            for (int i = 0, j = polygon.Count - 1; i < polygon.Count; j = i++)
            {
                double xi = polygon[i][0], yi = polygon[i][1], xj = polygon[j][0], yj = polygon[j][1];
                if ((yi > y) != (yj > y) && x < (xj - xi) * (y - yi) / (yj - yi) + xi) inside = !inside;
            }
            return inside;
        }

        internal static Solid Bounded(IEnumerable<XYZ> corners, Func<XYZ, bool> contains)
        {
            var list = corners.ToList();
            return new Solid(new XYZ(list.Min(p => p.X), list.Min(p => p.Y), list.Min(p => p.Z)),
                new XYZ(list.Max(p => p.X), list.Max(p => p.Y), list.Max(p => p.Z)), contains);
        }
    }

    public class GeometryElement : GeometryObject, IEnumerable<GeometryObject>
    {
        private readonly List<GeometryObject> m_objects;
        internal GeometryElement(IEnumerable<GeometryObject> objects) { m_objects = objects.ToList(); }
        public IEnumerator<GeometryObject> GetEnumerator() => m_objects.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>A family instance's geometry; the stand-in keeps it in model coordinates.</summary>
    public class GeometryInstance : GeometryObject
    {
        private readonly Solid m_solid;
        internal GeometryInstance(Solid solid) { m_solid = solid; }
        public GeometryElement GetInstanceGeometry() => new GeometryElement(new List<GeometryObject> { m_solid });
    }

    public static class GeometryCreationUtilities
    {
        public static Solid CreateExtrusionGeometry(IList<CurveLoop> profileLoops, XYZ extrusionDir, double extrusionDist)
        {
            var d = extrusionDir.Normalize();
            var u = (Math.Abs(d.Z) < 0.9 ? XYZ.BasisZ : XYZ.BasisX).CrossProduct(d).Normalize();
            var v = d.CrossProduct(u);
            var loops = profileLoops.Select(l => l.Polygon()).ToList();
            var origin = loops[0][0];
            var flat = loops.Select(l => (IList<double[]>)l.Select(p => new[] { (p - origin).DotProduct(u), (p - origin).DotProduct(v) }).ToList()).ToList();
            var corners = loops.SelectMany(l => l).SelectMany(p => new[] { p, p + extrusionDist * d });
            return Solid.Bounded(corners, p =>
            {
                var q = p - origin;
                var t = q.DotProduct(d);
                if (t < -1e-9 || t > extrusionDist + 1e-9) return false;
                return flat.Count(poly => Solid.InPolygon(poly, q.DotProduct(u), q.DotProduct(v))) % 2 == 1;
            });
        }

        public static Solid CreateRevolvedGeometry(Frame coordinateFrame, IList<CurveLoop> profileLoops, double startAngle, double endAngle)
        {
            XYZ o = coordinateFrame.Origin, x = coordinateFrame.BasisX.Normalize(), y = coordinateFrame.BasisY.Normalize(), z = coordinateFrame.BasisZ.Normalize();
            var flat = profileLoops.Select(l => (IList<double[]>)l.Polygon().Select(p => new[] { (p - o).DotProduct(x), (p - o).DotProduct(z) }).ToList()).ToList();
            var all = flat.SelectMany(p => p).ToList();
            var r = all.Max(p => Math.Abs(p[0]));
            double zMin = all.Min(p => p[1]), zMax = all.Max(p => p[1]);
            var corners = new[] { -r, r }.SelectMany(a => new[] { -r, r }.SelectMany(b => new[] { zMin, zMax }.Select(c => o + a * x + b * y + c * z)));
            var full = endAngle - startAngle >= 2 * Math.PI - 1e-9;
            return Solid.Bounded(corners, p =>
            {
                var q = p - o;
                double qx = q.DotProduct(x), qy = q.DotProduct(y), qz = q.DotProduct(z);
                if (!full)
                {
                    var a = Math.Atan2(qy, qx);
                    if (a < startAngle) a += 2 * Math.PI;
                    if (a > endAngle) return false;
                }
                var radius = Math.Sqrt(qx * qx + qy * qy);
                return flat.Count(poly => Solid.InPolygon(poly, radius, qz) || Solid.InPolygon(poly, -radius, qz)) % 2 == 1;
            });
        }
    }
}
