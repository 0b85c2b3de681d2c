// Plain stand-in of the host (features): feature chains, drill-point features, feature sets and the
// custom properties they carry.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using EspritConstants;
using EspritProperties;
using E = Esprit;

namespace EspritHost
{
    /// <summary>A list of custom properties (a feature's, or a folder's contents).</summary>
    public class HostCustomProperties : CustomProperties
    {
        protected readonly List<HostCustomProperty> items = new List<HostCustomProperty>();
        public int Count => items.Count;
        public CustomProperty Add(string Name, string Caption, espPropertyType VariableType, object Value = null)
        {
            var p = new HostCustomProperty(Name, Caption, VariableType, Value);
            items.Add(p);
            return p;
        }
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
        /// <summary>By 1-based index or by name (the first match); null when missing.</summary>
        public HostCustomProperty this[object Index] =>
            Index is string name ? items.FirstOrDefault(p => p.Name == name)
            : Convert.ToInt32(Index) is int i && i >= 1 && i <= items.Count ? items[i - 1] : null;
        internal void CopyTo(HostCustomProperties target)
        {
            foreach (var p in items)
            {
                var q = (HostCustomProperty)target.Add(p.Name, p.Caption, p.VariableType, p.Value);
                p.CopyTo(q);
            }
        }
    }

    /// <summary>One custom property; a folder property (espPropertyFolder) also holds properties.</summary>
    public class HostCustomProperty : HostCustomProperties, CustomProperty
    {
        object value;
        public HostCustomProperty(string name, string caption, espPropertyType type, object value)
        {
            Name = name; Caption = caption; VariableType = type; Value = value;
        }
        public string Name { get; }
        public string Caption { get; set; }
        public espPropertyType VariableType { get; }
        /// <summary>Stored converted to the property's type (as the host's variants are).</summary>
        public object Value
        {
            get => value;
            set
            {
                try
                {
                    switch (VariableType)
                    {
                        case espPropertyType.espPropertyTypeDouble: this.value = value == null ? 0.0 : Convert.ToDouble(value, CultureInfo.InvariantCulture); return;
                        case espPropertyType.espPropertyTypeInteger: this.value = value == null ? 0 : Convert.ToInt32(value, CultureInfo.InvariantCulture); return;
                        case espPropertyType.espPropertyTypeBoolean: this.value = value != null && Convert.ToBoolean(value, CultureInfo.InvariantCulture); return;
                        case espPropertyType.espPropertyTypeString: this.value = value == null ? "" : Convert.ToString(value, CultureInfo.InvariantCulture); return;
                    }
                }
                catch (Exception ex) when (ex is FormatException || ex is InvalidCastException) { }
                this.value = value;
            }
        }
        public override string ToString() => VariableType == espPropertyType.espPropertyFolder
            ? Name + " {" + string.Join("; ", items) + "}" : Name + "=" + Convert.ToString(value, CultureInfo.InvariantCulture);
    }

    /// <summary>Name, layer, colour and custom properties of a feature.</summary>
    public abstract class HostFeature : HostGraphicObject
    {
        protected HostFeature(HostDocument doc) : base(doc) { }
        public string Name { get; set; } = "";
        public HostCustomProperties Properties { get; } = new HostCustomProperties();
        public CustomProperties CustomProperties => Properties;
        protected T DressFeature<T>(T copy) where T : HostFeature
        {
            Dress(copy).Name = Name;
            Properties.CopyTo(copy.Properties);
            return copy;
        }
        public override string ToString() => TypeName + " '" + Name + "' " + Key;
    }

    /// <summary>A chain of curves. Added curves are copied into the chain and turned, where needed,
    /// to run on from the chain's end.</summary>
    public class HostFeatureChain : HostFeature, E.FeatureChain
    {
        internal readonly List<HostCurve> items = new List<HostCurve>();
        V3 start;
        public HostFeatureChain(HostDocument doc, V3 start) : base(doc) { this.start = start; Plane = doc?.ActivePlane; }
        public E.Plane Plane { get; set; }
        public double Depth { get; set; }
        public int Count => items.Count;
        public E.IGraphicObject this[int Index] => items[Index - 1];
        public IReadOnlyList<HostCurve> Elements => items;
        public void Add(E.IGraphicObject pIGraphicObject)
        {
            if (!(pIGraphicObject is HostCurve curve)) throw new ArgumentException("A feature chain holds segments and arcs only");
            var c = (HostCurve)curve.Copy();
            V3 end = items.Count == 0 ? start : items[items.Count - 1].End;
            if (!c.Start.Near(end) && c.End.Near(end)) c.Reverse();
            items.Add(c);
        }
        /// <summary>Reverses the order of the curves and the direction of each.</summary>
        public void Reverse()
        {
            items.Reverse();
            foreach (var c in items) c.Reverse();
            if (items.Count > 0) start = items[0].Start;
        }
        /// <summary>Splits the curve that passes through the point into two at that point.</summary>
        public void Split(E.Point SplitPoint)
        {
            V3 p = V3.Of(SplitPoint);
            for (int i = 0; i < items.Count; i++)
            {
                var pieces = items[i].SplitAt(p);
                if (pieces == null) continue;
                items.RemoveAt(i);
                items.InsertRange(i, pieces);
                return;
            }
        }
        public E.Point Extremity(espExtremityType ExtModif)
        {
            if (items.Count == 0) return new HostPoint(doc, start);
            if (ExtModif == espExtremityType.espExtremityStart) return new HostPoint(doc, items[0].Start);
            if (ExtModif == espExtremityType.espExtremityEnd) return new HostPoint(doc, items[items.Count - 1].End);
            double half = items.Sum(c => c.Length) / 2;
            foreach (var c in items)
            {
                if (half <= c.Length) return new HostPoint(doc, c.AtLength(half));
                half -= c.Length;
            }
            return new HostPoint(doc, items[items.Count - 1].End);
        }
        public override string TypeName => "FeatureChain";
        public override espGraphicObjectType GraphicObjectType => espGraphicObjectType.espGraphicObjectTypeFeatureChain;
        protected override void Apply(Xform t)
        {
            start = t.P(start);
            foreach (var c in items) c.Transform(t);
        }
        public override HostGraphicObject Copy()
        {
            var copy = DressFeature(new HostFeatureChain(doc, start) { Plane = Plane, Depth = Depth });
            foreach (var c in items) copy.items.Add((HostCurve)c.Copy());
            return copy;
        }
    }

    /// <summary>A point-to-point (drill) feature: its points, drilling data and plane. A transform moves
    /// the points and turns the plane's axes (a standard plane is copied first).</summary>
    public class HostFeaturePtop : HostFeature, E.FeaturePtop
    {
        internal readonly List<HostPoint> points = new List<HostPoint>();
        public HostFeaturePtop(HostDocument doc) : base(doc) { Plane = doc?.ActivePlane; }
        public void Add(E.IGraphicObject pIGraphicObject) => points.Add(new HostPoint(doc, V3.Of((E.IPoint)pIGraphicObject)));
        public E.IGraphicObject this[int Index] => points[Index - 1];
        public int Count => points.Count;
        public E.Plane Plane { get; set; }
        public double Diameter { get; set; }
        public double Depth { get; set; }
        public double BottomAngle { get; set; }
        public double ChamferAngle { get; set; }
        public double ChamferDiameter { get; set; }
        public override string TypeName => "FeaturePtop";
        public override espGraphicObjectType GraphicObjectType => espGraphicObjectType.espGraphicObjectTypePocketTop;
        protected override void Apply(Xform t)
        {
            foreach (var p in points) p.Transform(t);
            if (Plane is HostPlane plane)
            {
                if (plane.IsStandard) Plane = plane = doc.Planes.AddCopy(plane);
                plane.Transform(t);
            }
        }
        public override HostGraphicObject Copy()
        {
            var copy = DressFeature(new HostFeaturePtop(doc) { Diameter = Diameter, Depth = Depth, BottomAngle = BottomAngle, ChamferAngle = ChamferAngle, ChamferDiameter = ChamferDiameter });
            copy.Plane = Plane is HostPlane plane ? doc.Planes.AddCopy(plane) : Plane;
            foreach (var p in points) copy.points.Add((HostPoint)p.Copy());
            return copy;
        }
    }

    /// <summary>A set of features.</summary>
    public class HostFeatureSet : HostFeature, E.FeatureSet, IEnumerable
    {
        internal readonly List<object> items = new List<object>();
        public HostFeatureSet(HostDocument doc, object featureType) : base(doc) { FeatureType = featureType; }
        public object FeatureType { get; }
        public void Add(object Item, object DigitizeInformation = null) => items.Add(Item);
        public int Count => items.Count;
        public object this[int Index] => items[Index - 1];
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
        public override string TypeName => "FeatureSet";
        public override espGraphicObjectType GraphicObjectType => espGraphicObjectType.espGraphicObjectTypeFeatureSet;
        protected override void Apply(Xform t) { foreach (var o in items.OfType<HostGraphicObject>()) o.Transform(t); }
        public override HostGraphicObject Copy()
        {
            var copy = DressFeature(new HostFeatureSet(doc, FeatureType));
            copy.items.AddRange(items);
            return copy;
        }
    }
}
