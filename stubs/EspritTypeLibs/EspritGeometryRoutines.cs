// Stand-in for the host's geometry routines type library (namespace EspritGeometryRoutines):
// GeoUtility.Intersect computes the intersection points of points, segments, lines and arcs that
// lie in one plane.
using System;
using System.Collections.Generic;
using EspritGeometry;
using EspritGeometryBase;

namespace EspritGeometryRoutines
{
    public class GeoUtility
    {
        const double Tol = 1e-9;

        /// <summary>The points where the two shapes meet: an array of IComPoint, empty when they miss.</summary>
        public Array Intersect(ComGeoBase Element1, ComGeoBase Element2)
        {
            if (Element1 == null || Element2 == null) throw new ArgumentNullException();
            var hits = new List<IComPoint>();
            if (Element1 is IComArc && !(Element2 is IComArc)) { var t = Element1; Element1 = Element2; Element2 = t; }
            if (Element1 is IComPoint p)
            {
                if (Distance(p, Element2) < 1e-6) hits.Add(Make(p.X, p.Y, p.Z));
                return hits.ToArray();
            }
            if (Element2 is IComPoint q)
            {
                if (Distance(q, Element1) < 1e-6) hits.Add(Make(q.X, q.Y, q.Z));
                return hits.ToArray();
            }
            if (Element2 is IComArc arc)
            {
                if (Element1 is IComArc arc1) ArcArc(arc1, arc, hits);
                else LineArc(Element1, arc, hits);
            }
            else LineLine(Element1, Element2, hits);
            return hits.ToArray();
        }

        static ComPoint Make(double x, double y, double z) { var p = new ComPoint(); p.SetXyz(x, y, z); return p; }

        // A straight shape as origin, direction and the range of its parameter.
        static void Straight(ComGeoBase g, out double[] o, out double[] d, out double t0, out double t1)
        {
            if (g is IComSegment s)
            {
                o = new[] { s.StartPoint.X, s.StartPoint.Y, s.StartPoint.Z };
                d = new[] { s.EndPoint.X - o[0], s.EndPoint.Y - o[1], s.EndPoint.Z - o[2] };
                t0 = 0; t1 = 1;
                return;
            }
            var l = (IComLine)g;
            o = new[] { l.Point.X, l.Point.Y, l.Point.Z };
            d = new[] { l.Vector.X, l.Vector.Y, l.Vector.Z };
            t0 = double.NegativeInfinity; t1 = double.PositiveInfinity;
        }

        static double Dot(double[] a, double[] b) { return a[0] * b[0] + a[1] * b[1] + a[2] * b[2]; }
        static double[] Cross(double[] a, double[] b) { return new[] { a[1] * b[2] - a[2] * b[1], a[2] * b[0] - a[0] * b[2], a[0] * b[1] - a[1] * b[0] }; }
        static double[] Sub(double[] a, double[] b) { return new[] { a[0] - b[0], a[1] - b[1], a[2] - b[2] }; }
        static double[] Vec(IComPoint p) { return new[] { p.X, p.Y, p.Z }; }
        static double[] Vec(IComVector v) { return new[] { v.X, v.Y, v.Z }; }
        static bool Within(double t, double t0, double t1, double len) { double e = 1e-9 / Math.Max(len, 1e-12); return t >= t0 - e && t <= t1 + e; }

        static void LineLine(ComGeoBase a, ComGeoBase b, List<IComPoint> hits)
        {
            Straight(a, out var o1, out var d1, out var s0, out var s1);
            Straight(b, out var o2, out var d2, out var u0, out var u1);
            var n = Cross(d1, d2);
            double nn = Dot(n, n);
            if (nn < Tol * Tol * Dot(d1, d1) * Dot(d2, d2)) return; // parallel
            var w = Sub(o2, o1);
            if (Math.Abs(Dot(w, n)) / Math.Sqrt(nn) > 1e-6) return; // skew
            double t = Dot(Cross(w, d2), n) / nn, u = Dot(Cross(w, d1), n) / nn;
            if (!Within(t, s0, s1, Math.Sqrt(Dot(d1, d1))) || !Within(u, u0, u1, Math.Sqrt(Dot(d2, d2)))) return;
            hits.Add(Make(o1[0] + t * d1[0], o1[1] + t * d1[1], o1[2] + t * d1[2]));
        }

        // The angle of a point in the arc's plane, and whether it lies within the arc's sweep.
        static bool OnArc(IComArc arc, double[] p)
        {
            var c = Vec(arc.CenterPoint);
            var r = Sub(p, c);
            double a = Math.Atan2(Dot(r, Vec(arc.V)), Dot(r, Vec(arc.U)));
            double start = arc.StartAngle, sweep = arc.EndAngle - arc.StartAngle;
            while (sweep < 0) sweep += 2 * Math.PI;
            double rel = a - start;
            while (rel < -1e-9) rel += 2 * Math.PI;
            while (rel > 2 * Math.PI + 1e-9) rel -= 2 * Math.PI;
            return rel <= sweep + 1e-9 || rel >= 2 * Math.PI - 1e-9;
        }

        static void LineArc(ComGeoBase line, IComArc arc, List<IComPoint> hits)
        {
            Straight(line, out var o, out var d, out var t0, out var t1);
            var c = Vec(arc.CenterPoint);
            var w = Sub(o, c);
            double A = Dot(d, d), B = 2 * Dot(w, d), C = Dot(w, w) - arc.Radius * arc.Radius;
            double disc = B * B - 4 * A * C;
            if (disc < -1e-9 * A) return;
            disc = Math.Max(disc, 0);
            var ts = disc == 0 ? new[] { -B / (2 * A) } : new[] { (-B - Math.Sqrt(disc)) / (2 * A), (-B + Math.Sqrt(disc)) / (2 * A) };
            foreach (var t in ts)
            {
                if (!Within(t, t0, t1, Math.Sqrt(A))) continue;
                var p = new[] { o[0] + t * d[0], o[1] + t * d[1], o[2] + t * d[2] };
                if (OnArc(arc, p)) hits.Add(Make(p[0], p[1], p[2]));
            }
        }

        static void ArcArc(IComArc a, IComArc b, List<IComPoint> hits)
        {
            var c1 = Vec(a.CenterPoint); var c2 = Vec(b.CenterPoint);
            var dc = Sub(c2, c1);
            double d = Math.Sqrt(Dot(dc, dc));
            if (d < Tol || d > a.Radius + b.Radius + 1e-9 || d < Math.Abs(a.Radius - b.Radius) - 1e-9) return;
            double x = (d * d + a.Radius * a.Radius - b.Radius * b.Radius) / (2 * d);
            double h = Math.Sqrt(Math.Max(a.Radius * a.Radius - x * x, 0));
            var e = new[] { dc[0] / d, dc[1] / d, dc[2] / d };
            var n = Cross(Vec(a.U), Vec(a.V));
            var f = Cross(n, e);
            foreach (var sign in h == 0 ? new[] { 1.0 } : new[] { 1.0, -1.0 })
            {
                var p = new[] { c1[0] + x * e[0] + sign * h * f[0], c1[1] + x * e[1] + sign * h * f[1], c1[2] + x * e[2] + sign * h * f[2] };
                if (OnArc(a, p) && OnArc(b, p)) hits.Add(Make(p[0], p[1], p[2]));
            }
        }

        static double Distance(IComPoint p, ComGeoBase g)
        {
            var v = Vec(p);
            if (g is IComPoint q) { var r = Sub(v, Vec(q)); return Math.Sqrt(Dot(r, r)); }
            if (g is IComArc arc)
            {
                var r = Sub(v, Vec(arc.CenterPoint));
                return OnArc(arc, v) ? Math.Abs(Math.Sqrt(Dot(r, r)) - arc.Radius) : double.MaxValue;
            }
            Straight(g, out var o, out var d, out var t0, out var t1);
            double t = Math.Max(t0, Math.Min(t1, Dot(Sub(v, o), d) / Dot(d, d)));
            var s = Sub(v, new[] { o[0] + t * d[0], o[1] + t * d[1], o[2] + t * d[2] });
            return Math.Sqrt(Dot(s, s));
        }
    }
}
