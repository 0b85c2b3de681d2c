// Plain stand-in of the host (geometry): the document's graphic objects (point, segment, arc, line,
// plane) with real geometry, and the rotations and mirrors that selection sets apply to them.
using System;
using System.Collections.Generic;
using EspritConstants;
using E = Esprit;
using G = EspritGeometry;
using GB = EspritGeometryBase;

namespace EspritHost
{
    /// <summary>A 3D vector or position.</summary>
    public struct V3
    {
        public double X, Y, Z;
        public V3(double x, double y, double z) { X = x; Y = y; Z = z; }
        public static V3 Of(GB.IComPoint p) => new V3(p.X, p.Y, p.Z);
        public static V3 Of(GB.IComVector v) => new V3(v.X, v.Y, v.Z);
        public static V3 Of(E.IPoint p) => new V3(p.X, p.Y, p.Z);
        public static V3 operator +(V3 a, V3 b) => new V3(a.X + b.X, a.Y + b.Y, a.Z + b.Z);
        public static V3 operator -(V3 a, V3 b) => new V3(a.X - b.X, a.Y - b.Y, a.Z - b.Z);
        public static V3 operator -(V3 a) => new V3(-a.X, -a.Y, -a.Z);
        public static V3 operator *(V3 a, double k) => new V3(a.X * k, a.Y * k, a.Z * k);
        public double Dot(V3 b) => X * b.X + Y * b.Y + Z * b.Z;
        public V3 Cross(V3 b) => new V3(Y * b.Z - Z * b.Y, Z * b.X - X * b.Z, X * b.Y - Y * b.X);
        public double Length => Math.Sqrt(Dot(this));
        public V3 Unit => this * (1 / Length);
        public bool Near(V3 b, double tol = 1e-6) => (this - b).Length <= tol;
        public override string ToString() => FormattableString.Invariant($"({X:0.####}, {Y:0.####}, {Z:0.####})");
    }

    /// <summary>An affine map (rotation or mirror) applied once to each object it reaches.</summary>
    public sealed class Xform
    {
        public Func<V3, V3> P, D; // maps positions, maps directions
        internal readonly HashSet<object> Done = new HashSet<object>();

        /// <summary>Rotation by angle (radians, right-hand rule) about the line through origin along axis (Rodrigues).</summary>
        public static Xform Rotation(V3 origin, V3 axis, double angle)
        {
            V3 k = axis.Unit; double c = Math.Cos(angle), s = Math.Sin(angle);
            Func<V3, V3> rot = v => v * c + k.Cross(v) * s + k * (k.Dot(v) * (1 - c));
            return new Xform { D = rot, P = p => origin + rot(p - origin) };
        }

        /// <summary>Reflection in the plane through origin with the given normal.</summary>
        public static Xform Mirror(V3 origin, V3 normal)
        {
            V3 n = normal.Unit;
            return new Xform { D = v => v - n * (2 * v.Dot(n)), P = p => p - n * (2 * (p - origin).Dot(n)) };
        }
    }

    /// <summary>A vector view that reads and writes a vector held elsewhere (an arc's U or V, a line's direction).</summary>
    public sealed class LiveVector : G.ComVector
    {
        readonly Func<V3> get; readonly Action<V3> set;
        public LiveVector(Func<V3> get, Action<V3> set) { this.get = get; this.set = set; }
        public double X { get => get().X; set { var v = get(); v.X = value; set(v); } }
        public double Y { get => get().Y; set { var v = get(); v.Y = value; set(v); } }
        public double Z { get => get().Z; set { var v = get(); v.Z = value; set(v); } }
        public void SetXyz(double X, double Y, double Z) => set(new V3(X, Y, Z));
    }

    /// <summary>Any object of the document: key, type, layer, colour; transforms and copies.</summary>
    public abstract class HostGraphicObject : E.GraphicObject
    {
        internal HostDocument doc;
        protected HostGraphicObject(HostDocument doc)
        {
            this.doc = doc;
            Key = doc?.NextKey();
            Layer = doc?.ActiveLayer;
        }
        public string Key { get; internal set; }
        public abstract string TypeName { get; }
        public abstract espGraphicObjectType GraphicObjectType { get; }
        public E.Document Document => doc;
        public E.Layer Layer { get; set; }
        public int Color { get; set; }
        /// <summary>
        /// Both calls throw NotSupportedException in this stub, whereas ESPRIT's graphic objects
        /// read and write their element data through the array.
        /// </summary>
        public void GetElement(double[] Ele) => throw new NotSupportedException();
        public void SetElement(double[] Ele) => throw new NotSupportedException();
        public void FireProgrammableEvent() { }

        /// <summary>Applies the map once (an object reached twice in one operation moves once).</summary>
        public void Transform(Xform t) { if (t.Done.Add(this)) Apply(t); }
        protected abstract void Apply(Xform t);
        /// <summary>A copy, not yet in the document, with the same layer and colour.</summary>
        public abstract HostGraphicObject Copy();
        protected T Dress<T>(T copy) where T : HostGraphicObject { copy.Layer = Layer; copy.Color = Color; return copy; }
        public override string ToString() => TypeName + " " + Key;
    }

    public class HostPoint : HostGraphicObject, E.Point, G.ComPoint
    {
        public HostPoint(HostDocument doc, V3 v) : base(doc) { V = v; }
        public double X { get; set; }
        public double Y { get; set; }
        public double Z { get; set; }
        public V3 V { get => new V3(X, Y, Z); set { X = value.X; Y = value.Y; Z = value.Z; } }
        public void SetXyz(double X, double Y, double Z) => V = new V3(X, Y, Z);
        public GB.IComPoint GetStartPoint() => this;
        public GB.IComPoint GetEndPoint() => this;
        public override string TypeName => "Point";
        public override espGraphicObjectType GraphicObjectType => espGraphicObjectType.espGraphicObjectTypePoint;
        protected override void Apply(Xform t) => V = t.P(V);
        public override HostGraphicObject Copy() => Dress(new HostPoint(doc, V));
        public override string ToString() => V.ToString();
    }

    /// <summary>A curve a feature chain can hold: segment or arc.</summary>
    public abstract class HostCurve : HostGraphicObject
    {
        protected HostCurve(HostDocument doc) : base(doc) { }
        public abstract V3 Start { get; }
        public abstract V3 End { get; }
        public abstract double Length { get; }
        /// <summary>The point at the given length from the start.</summary>
        public abstract V3 AtLength(double s);
        public abstract void Reverse();
        /// <summary>The two pieces when the point lies inside the curve, else null.</summary>
        public abstract HostCurve[] SplitAt(V3 p);
        public E.Point Extremity(espExtremityType ExtModif = espExtremityType.espExtremityStart) =>
            new HostPoint(doc, ExtModif == espExtremityType.espExtremityEnd ? End
                : ExtModif == espExtremityType.espExtremityMiddle ? AtLength(Length / 2) : Start);
        public override string ToString() => TypeName + " " + Start + " -> " + End;
    }

    public class HostSegment : HostCurve, E.Segment, G.ComSegment
    {
        readonly HostPoint s, e;
        public HostSegment(HostDocument doc, V3 a, V3 b) : base(doc) { s = new HostPoint(doc, a); e = new HostPoint(doc, b); }
        public GB.IComPoint StartPoint { get => s; set => s.V = V3.Of(value); }
        public GB.IComPoint EndPoint { get => e; set => e.V = V3.Of(value); }
        public GB.IComPoint GetStartPoint() => s;
        public GB.IComPoint GetEndPoint() => e;
        public double XStart => s.X;
        public double YStart => s.Y;
        public double ZStart => s.Z;
        public override V3 Start => s.V;
        public override V3 End => e.V;
        public override double Length => (End - Start).Length;
        public override V3 AtLength(double d) => Length == 0 ? Start : Start + (End - Start) * (d / Length);
        public override void Reverse() { var a = s.V; s.V = e.V; e.V = a; }
        public override HostCurve[] SplitAt(V3 p)
        {
            V3 d = End - Start; double l2 = d.Dot(d);
            if (l2 == 0) return null;
            double t = (p - Start).Dot(d) / l2;
            if ((Start + d * t - p).Length > 1e-6 || p.Near(Start) || p.Near(End) || t < 0 || t > 1) return null;
            return new HostCurve[] { Dress(new HostSegment(doc, Start, p)), Dress(new HostSegment(doc, p, End)) };
        }
        public override string TypeName => "Segment";
        public override espGraphicObjectType GraphicObjectType => espGraphicObjectType.espGraphicObjectTypeSegment;
        protected override void Apply(Xform t) { s.V = t.P(s.V); e.V = t.P(e.V); }
        public override HostGraphicObject Copy() => Dress(new HostSegment(doc, Start, End));
    }

    /// <summary>An arc: centre, radius, and angles measured from U towards V; it runs from StartAngle
    /// to EndAngle counter-clockwise about U x V (a sweep of at most one turn).</summary>
    public class HostArc : HostCurve, E.Arc, G.ComArc
    {
        readonly HostPoint c;
        V3 u, v;
        public HostArc(HostDocument doc, V3 centre, double radius, double start, double end, V3 u, V3 v) : base(doc)
        {
            c = new HostPoint(doc, centre); Radius = radius; StartAngle = start; EndAngle = end; this.u = u; this.v = v;
        }
        public HostPoint CenterPoint => c;
        E.Point E.IArc.CenterPoint => c;
        GB.IComPoint GB.IComArc.CenterPoint { get => c; set => c.V = V3.Of(value); }
        public double Radius { get; set; }
        public double StartAngle { get; set; }
        public double EndAngle { get; set; }
        public double Ux { get => u.X; set => u.X = value; }
        public double Uy { get => u.Y; set => u.Y = value; }
        public double Uz { get => u.Z; set => u.Z = value; }
        public double Vx { get => v.X; set => v.X = value; }
        public double Vy { get => v.Y; set => v.Y = value; }
        public double Vz { get => v.Z; set => v.Z = value; }
        public GB.IComVector U { get => new LiveVector(() => u, x => u = x); set => u = V3.Of(value); }
        public GB.IComVector V { get => new LiveVector(() => v, x => v = x); set => v = V3.Of(value); }
        public GB.IComPoint GetStartPoint() => new HostPoint(doc, Start);
        public GB.IComPoint GetEndPoint() => new HostPoint(doc, End);
        public V3 At(double angle) => c.V + (u * Math.Cos(angle) + v * Math.Sin(angle)) * Radius;
        /// <summary>EndAngle - StartAngle brought into (0, 2 pi].</summary>
        public double Sweep
        {
            get
            {
                double s = EndAngle - StartAngle;
                while (s <= 1e-12) s += 2 * Math.PI;
                while (s > 2 * Math.PI + 1e-12) s -= 2 * Math.PI;
                return s;
            }
        }
        public override V3 Start => At(StartAngle);
        public override V3 End => At(EndAngle);
        public override double Length => Radius * Sweep;
        public override V3 AtLength(double d) => At(StartAngle + (Radius == 0 ? 0 : d / Radius));
        /// <summary>Same points run the other way: V flips and the angles mirror.</summary>
        public override void Reverse() { v = -v; double a = StartAngle; StartAngle = -EndAngle; EndAngle = -a; }
        public override HostCurve[] SplitAt(V3 p)
        {
            V3 r = p - c.V;
            if (Math.Abs(r.Length - Radius) > 1e-6 || p.Near(Start) || p.Near(End)) return null;
            double rel = Math.Atan2(r.Dot(v), r.Dot(u)) - StartAngle;
            rel -= 2 * Math.PI * Math.Floor(rel / (2 * Math.PI));
            if (rel <= 1e-9 || rel >= Sweep - 1e-9) return null;
            double mid = StartAngle + rel, end = StartAngle + Sweep;
            return new HostCurve[] { Dress(new HostArc(doc, c.V, Radius, StartAngle, mid, u, v)), Dress(new HostArc(doc, c.V, Radius, mid, end, u, v)) };
        }
        public override string TypeName => "Arc";
        public override espGraphicObjectType GraphicObjectType => espGraphicObjectType.espGraphicObjectTypeArc;
        protected override void Apply(Xform t) { c.V = t.P(c.V); u = t.D(u); v = t.D(v); }
        public override HostGraphicObject Copy() => Dress(new HostArc(doc, c.V, Radius, StartAngle, EndAngle, u, v));
        public override string ToString() => base.ToString() + FormattableString.Invariant($" centre {c.V} r {Radius:0.####}");
    }

    /// <summary>An endless line through a point along a direction.</summary>
    public class HostLine : HostGraphicObject, E.Line, G.ComLine
    {
        readonly HostPoint p;
        V3 d;
        public HostLine(HostDocument doc, V3 point, V3 direction) : base(doc) { p = new HostPoint(doc, point); d = direction; }
        public GB.IComPoint Point { get => p; set => p.V = V3.Of(value); }
        public GB.IComVector Vector { get => new LiveVector(() => d, x => d = x); set => d = V3.Of(value); }
        public V3 Origin => p.V;
        public V3 Direction => d;
        public GB.IComPoint GetStartPoint() => null;
        public GB.IComPoint GetEndPoint() => null;
        public override string TypeName => "Line";
        public override espGraphicObjectType GraphicObjectType => espGraphicObjectType.espGraphicObjectTypeLine;
        protected override void Apply(Xform t) { p.V = t.P(p.V); d = t.D(d); }
        public override HostGraphicObject Copy() => Dress(new HostLine(doc, p.V, d));
    }

    /// <summary>A plane: origin X, Y, Z and axes U, V, W.</summary>
    public class HostPlane : HostGraphicObject, E.Plane
    {
        public HostPlane(HostDocument doc, string name, V3 u, V3 v, V3 w) : base(doc)
        {
            Name = name; U = u; V = v; W = w; IsWork = true;
        }
        public string Name { get; set; }
        /// <summary>One of the document's standard planes (a transform never turns these; a drill point copies it first).</summary>
        public bool IsStandard { get; internal set; }
        public double X { get; set; }
        public double Y { get; set; }
        public double Z { get; set; }
        public double Ux { get; set; }
        public double Uy { get; set; }
        public double Uz { get; set; }
        public double Vx { get; set; }
        public double Vy { get; set; }
        public double Vz { get; set; }
        public double Wx { get; set; }
        public double Wy { get; set; }
        public double Wz { get; set; }
        public V3 U { get => new V3(Ux, Uy, Uz); set { Ux = value.X; Uy = value.Y; Uz = value.Z; } }
        public V3 V { get => new V3(Vx, Vy, Vz); set { Vx = value.X; Vy = value.Y; Vz = value.Z; } }
        public V3 W { get => new V3(Wx, Wy, Wz); set { Wx = value.X; Wy = value.Y; Wz = value.Z; } }
        public bool IsWork { get; set; }
        public bool IsView { get; set; }
        public void Activate() => doc.ActivePlane = this;
        public override string TypeName => "Plane";
        public override espGraphicObjectType GraphicObjectType => espGraphicObjectType.espGraphicObjectTypePlane;
        protected override void Apply(Xform t)
        {
            var o = t.P(new V3(X, Y, Z)); X = o.X; Y = o.Y; Z = o.Z;
            U = t.D(U); V = t.D(V); W = t.D(W);
        }
        public override HostGraphicObject Copy() => Dress(new HostPlane(doc, Name, U, V, W) { X = X, Y = Y, Z = Z, IsWork = IsWork, IsView = IsView });
        public override string ToString() => $"Plane {Name} U{U} V{V} W{W}";
    }
}
