// Plain stand-in of the host (document): the open document with its collections, layers, planes,
// selection sets, current selection (Group), lathe machine setup and operations.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using EspritConstants;
using E = Esprit;

namespace EspritHost
{
    public class HostDocument : E.Document
    {
        int keys;
        readonly HostApplication app;
        espMachiningMode mode = espMachiningMode.espTurningMode;

        public HostDocument(HostApplication app, string fileName = "Part1.esp")
        {
            this.app = app;
            FileName = fileName;
            Layers = new HostLayers(this);
            ActiveLayer = Layers.Add("Default");
            Planes = new HostPlanes(this);
            foreach (var (name, u, v) in new[] { ("XYZ", new V3(1, 0, 0), new V3(0, 1, 0)), ("YZX", new V3(0, 1, 0), new V3(0, 0, 1)), ("ZXY", new V3(0, 0, 1), new V3(1, 0, 0)) })
                Planes.Adopt(new HostPlane(this, name, u, v, u.Cross(v)) { IsStandard = true });
            ActivePlane = Planes["XYZ"];
            Points = new HostPoints(this); Segments = new HostSegments(this); Arcs = new HostArcs(this); Lines = new HostLines(this);
            FeatureChains = new HostFeatureChains(this); FeaturePtops = new HostFeaturePtops(this); FeatureSets = new HostFeatureSets(this);
        }

        internal string NextKey() => (++keys).ToString();
        public string FileName { get; }
        public E.Application Application => app;

        /// <summary>Setting it raises OnMachineModeChange when the mode changes.</summary>
        public espMachiningMode MachiningMode
        {
            get => mode;
            set { if (mode == value) return; mode = value; OnMachineModeChange?.Invoke(value); }
        }
        public event E._IDocumentEvents_OnMachineModeChangeEventHandler OnMachineModeChange;
        public espUnitType SystemUnit { get; set; } = espUnitType.espMETRIC;
        public HostLatheMachineSetup LatheMachineSetup { get; } = new HostLatheMachineSetup();
        E.LatheMachineSetup E.IDualDocument.LatheMachineSetup => LatheMachineSetup;
        public HostGroup Group { get; } = new HostGroup();
        E.Group E.IDualDocument.Group => Group;
        /// <summary>Makes the given objects the current selection.</summary>
        public void Select(params object[] objects) { Group.Clear(); foreach (var o in objects) Group.Add(o); }

        // Objects not in the document
        static double D(object o) => o == null || o is Missing ? 0 : Convert.ToDouble(o);
        public E.Point GetPoint(object Vx = null, object Vy = null, object Vz = null) => new HostPoint(this, new V3(D(Vx), D(Vy), D(Vz)));
        public E.Segment GetSegment(object v1 = null, object v2 = null) => new HostSegment(this, V3.Of((E.IPoint)v1), V3.Of((E.IPoint)v2));
        /// <summary>(centre, radius, start angle, end angle), in the active plane.</summary>
        public E.Arc GetArc(object v1 = null, object v2 = null, object v3 = null, object v4 = null) =>
            new HostArc(this, V3.Of((E.IPoint)v1), D(v2), D(v3), D(v4), new V3(ActivePlane.Ux, ActivePlane.Uy, ActivePlane.Uz), new V3(ActivePlane.Vx, ActivePlane.Vy, ActivePlane.Vz));
        /// <summary>(point, ux, uy, uz) or (point, point).</summary>
        public E.Line GetLine(object v1 = null, object v2 = null, object v3 = null, object v4 = null)
        {
            V3 p = V3.Of((E.IPoint)v1);
            return new HostLine(this, p, v2 is E.IPoint q ? V3.Of(q) - p : new V3(D(v2), D(v3), D(v4)));
        }

        public HostPoints Points { get; }
        public HostSegments Segments { get; }
        public HostArcs Arcs { get; }
        public HostLines Lines { get; }
        public HostFeatureChains FeatureChains { get; }
        public HostFeaturePtops FeaturePtops { get; }
        public HostFeatureSets FeatureSets { get; }
        public HostLayers Layers { get; }
        public HostPlanes Planes { get; }
        public E.Layer ActiveLayer { get; set; }
        public E.Plane ActivePlane { get; set; }
        public HostSelectionSets SelectionSets { get; } = new HostSelectionSets();
        public HostOperations Operations { get; } = new HostOperations();
        E.Points E.IDualDocument.Points => Points;
        E.Segments E.IDualDocument.Segments => Segments;
        E.Arcs E.IDualDocument.Arcs => Arcs;
        E.Lines E.IDualDocument.Lines => Lines;
        E.FeatureChains E.IDualDocument.FeatureChains => FeatureChains;
        E.FeaturePtops E.IDualDocument.FeaturePtops => FeaturePtops;
        E.FeatureSets E.IDualDocument.FeatureSets => FeatureSets;
        E.Layers E.IDualDocument.Layers => Layers;
        E.Planes E.IDualDocument.Planes => Planes;
        E.SelectionSets E.IDualDocument.SelectionSets => SelectionSets;
        E.Operations E.IDualDocument.Operations => Operations;

        /// <summary>Puts an object (a copy made by a transform) into the collection of its kind.</summary>
        public void Adopt(HostGraphicObject o)
        {
            switch (o)
            {
                case HostPoint p: Points.Adopt(p); break;
                case HostSegment s: Segments.Adopt(s); break;
                case HostArc a: Arcs.Adopt(a); break;
                case HostLine l: Lines.Adopt(l); break;
                case HostFeatureChain c: FeatureChains.Adopt(c); break;
                case HostFeaturePtop p: FeaturePtops.Adopt(p); break;
                case HostFeatureSet s: FeatureSets.Adopt(s); break;
                case HostPlane p: p.Name = Planes.FreeName(); Planes.Adopt(p); break;
            }
        }

        /// <summary>The document's features (chains, drill points, sets) in the order they were made.</summary>
        public IEnumerable<HostFeature> Features =>
            FeatureChains.List.Cast<HostFeature>().Concat(FeaturePtops.List).Concat(FeatureSets.List).OrderBy(f => int.Parse(f.Key));

        /// <summary>Makes an operation whose tool path has one move per curve of the chain (arcs as arc moves).</summary>
        public HostOperation AddOperation(E.FeatureChain chain, string name, bool grooving = false)
        {
            var op = new HostOperation { Name = name, Technology = grooving ? new EspritTechnology.TechLatheGroove1() : (object)new HostTechnology() };
            foreach (var c in ((HostFeatureChain)chain).Elements)
            {
                var d = new double[15];
                V3 s = c.Start, e = c.End;
                d[0] = s.X; d[1] = s.Y; d[2] = s.Z; d[3] = e.X; d[4] = e.Y; d[5] = e.Z;
                var type = espToolPathItemType.espToolPathItemTypeLine;
                if (c is HostArc a)
                {
                    type = espToolPathItemType.espToolPathItemTypeArc;
                    d[6] = a.CenterPoint.X; d[7] = a.CenterPoint.Y; d[8] = a.CenterPoint.Z;
                }
                op.ToolPath.Items.Add(new E.ToolPathItem { Type = type, ElementData = d });
            }
            Operations.List.Add(op);
            return op;
        }

        public int UndoDepth { get; private set; }
        public void OpenUndoTransaction() => UndoDepth++;
        public void CloseUndoTransaction(bool Commit) => UndoDepth = Math.Max(0, UndoDepth - 1);
        /// <summary>Raises Refreshed (the start program's feature list listens).</summary>
        public void Refresh(object RefreshType = null, object RefreshHint = null) => Refreshed?.Invoke();
        public event Action Refreshed;
    }

    /// <summary>A collection of document objects; Item and Remove take a 1-based index, a key or the object.</summary>
    public abstract class HostCollection<T> : IEnumerable where T : HostGraphicObject
    {
        internal readonly HostDocument doc;
        internal readonly List<T> List = new List<T>();
        protected HostCollection(HostDocument doc) { this.doc = doc; }
        public int Count => List.Count;
        public IEnumerator GetEnumerator() => List.ToList().GetEnumerator();
        protected virtual bool Named(T o, string name) => o.Key == name;
        public T Find(object Index) =>
            Index is T o ? (List.Contains(o) ? o : null)
            : Index is string s ? List.FirstOrDefault(x => Named(x, s))
            : Convert.ToInt32(Index) is int i && i >= 1 && i <= List.Count ? List[i - 1] : null;
        public T this[object Index] => Find(Index) ?? throw new ArgumentException("No item " + Index);
        public void Remove(object Index) => List.Remove(this[Index]);
        internal T Adopt(T o) { o.doc = doc; List.Add(o); return o; }
    }

    public class HostPoints : HostCollection<HostPoint>, E.Points
    {
        public HostPoints(HostDocument doc) : base(doc) { }
        public E.Point Add(double X, double Y, double Z) => Adopt(new HostPoint(doc, new V3(X, Y, Z)));
    }
    public class HostSegments : HostCollection<HostSegment>, E.Segments
    {
        public HostSegments(HostDocument doc) : base(doc) { }
        public E.Segment Add(E.Point StartPoint, E.Point EndPoint) => Adopt(new HostSegment(doc, V3.Of(StartPoint), V3.Of(EndPoint)));
    }
    public class HostArcs : HostCollection<HostArc>, E.Arcs
    {
        public HostArcs(HostDocument doc) : base(doc) { }
        public E.Arc Add(E.Point CenterPoint, double Radius, double StartAngle, double EndAngle) => Adopt((HostArc)doc.GetArc(CenterPoint, Radius, StartAngle, EndAngle));
    }
    public class HostLines : HostCollection<HostLine>, E.Lines
    {
        public HostLines(HostDocument doc) : base(doc) { }
        public E.Line Add(E.Point Point, double Ux, double Uy, double Uz) => Adopt(new HostLine(doc, V3.Of(Point), new V3(Ux, Uy, Uz)));
    }
    public class HostFeatureChains : HostCollection<HostFeatureChain>, E.FeatureChains
    {
        public HostFeatureChains(HostDocument doc) : base(doc) { }
        public E.FeatureChain Add(E.Point StartingPoint) => Adopt(new HostFeatureChain(doc, V3.Of(StartingPoint)));
    }
    public class HostFeaturePtops : HostCollection<HostFeaturePtop>, E.FeaturePtops
    {
        public HostFeaturePtops(HostDocument doc) : base(doc) { }
        public E.FeaturePtop Add(E.Point StartingPoint)
        {
            var f = Adopt(new HostFeaturePtop(doc));
            f.Add(StartingPoint);
            return f;
        }
    }
    public class HostFeatureSets : HostCollection<HostFeatureSet>, E.FeatureSets
    {
        public HostFeatureSets(HostDocument doc) : base(doc) { }
        public E.FeatureSet Add(object FeatureType) => Adopt(new HostFeatureSet(doc, FeatureType));
    }

    /// <summary>The document's planes; Item by name throws when there is none.</summary>
    public class HostPlanes : HostCollection<HostPlane>, E.Planes
    {
        public HostPlanes(HostDocument doc) : base(doc) { }
        protected override bool Named(HostPlane o, string name) => o.Name == name;
        E.Plane E.IPlanes.this[object Index] => this[Index];
        public E.Plane Add(string Name)
        {
            if (Find(Name) != null) throw new ArgumentException("A plane named " + Name + " exists");
            return Adopt(new HostPlane(doc, Name, new V3(1, 0, 0), new V3(0, 1, 0), new V3(0, 0, 1)));
        }
        internal string FreeName() { int i = Count; while (Find(i + " Plane") != null) i++; return i + " Plane"; }
        internal HostPlane AddCopy(HostPlane p) { var c = (HostPlane)p.Copy(); c.Name = FreeName(); return Adopt(c); }
    }

    public class HostLayer : E.Layer
    {
        public HostLayer(HostDocument doc, string name) { Document = doc; Name = name; }
        public string Name { get; }
        public HostDocument Document { get; }
        public override string ToString() => Name;
    }
    public class HostLayers : E.Layers
    {
        readonly HostDocument doc;
        readonly List<HostLayer> list = new List<HostLayer>();
        public HostLayers(HostDocument doc) { this.doc = doc; }
        public E.Document Document => doc;
        public int Count => list.Count;
        public E.Layer Add(string Name)
        {
            if (list.Any(l => string.Equals(l.Name, Name, StringComparison.OrdinalIgnoreCase))) throw new ArgumentException("A layer named " + Name + " exists");
            var l = new HostLayer(doc, Name);
            list.Add(l);
            return l;
        }
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();
    }

    /// <summary>The current selection.</summary>
    public class HostGroup : E.Group, IEnumerable
    {
        readonly List<object> list = new List<object>();
        public int Count => list.Count;
        public E.IGraphicObject this[int Index] => (E.IGraphicObject)list[Index - 1];
        public void Add(object Item) { if (!list.Contains(Item)) list.Add(Item); }
        public void Remove(object Item) => list.Remove(Item);
        public void Clear() => list.Clear();
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();
    }

    public class HostSelectionSets : E.SelectionSets
    {
        readonly List<HostSelectionSet> list = new List<HostSelectionSet>();
        /// <summary>By name or 1-based index; null when missing.</summary>
        public E.SelectionSet this[object Index] =>
            Index is string s ? list.FirstOrDefault(x => x.Name == s)
            : Convert.ToInt32(Index) is int i && i >= 1 && i <= list.Count ? list[i - 1] : null;
        public int Count => list.Count;
        public E.SelectionSet Add(string Name)
        {
            if (this[Name] != null) throw new ArgumentException("A selection set named " + Name + " exists");
            var s = new HostSelectionSet(Name);
            list.Add(s);
            return s;
        }
        public void Remove(object Index) => list.Remove((HostSelectionSet)(Index as HostSelectionSet ?? this[Index] ?? throw new ArgumentException("No selection set " + Index)));
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();
    }

    /// <summary>A named set of objects that can be turned or mirrored, in place or as copies.</summary>
    public class HostSelectionSet : E.SelectionSet
    {
        readonly List<HostGraphicObject> list = new List<HostGraphicObject>();
        public HostSelectionSet(string name) { Name = name; }
        public string Name { get; }
        public int Count => list.Count;
        public E.IGraphicObject this[int Index] => list[Index - 1];
        /// <summary>Adds the object itself (copies come only from Rotate or Symmetry).</summary>
        public void Add(object Item) { var o = (HostGraphicObject)Item; if (!list.Contains(o)) list.Add(o); }
        public void Clear() => list.Clear();
        public IEnumerator GetEnumerator() => list.ToList().GetEnumerator();
        public bool AddCopiesToSelectionSet { get; set; }

        static void AxisOf(object axis, out V3 origin, out V3 direction)
        {
            switch (axis)
            {
                case HostLine l: origin = l.Origin; direction = l.Direction; return;
                case HostSegment s: origin = s.Start; direction = s.End - s.Start; return;
                default: throw new ArgumentException("The axis must be a line or a segment");
            }
        }

        /// <summary>Turns the objects about the axis; with copies (n &gt; 0) the originals stay and n copies
        /// turned by k * Angle (k = 1..n) go into the document (and the set when AddCopiesToSelectionSet).</summary>
        public void Rotate(object Axis, double Angle, object NumberOfCopies = null)
        {
            AxisOf(Axis, out var o, out var d);
            int n = NumberOfCopies == null || NumberOfCopies is Missing ? 0 : Convert.ToInt32(NumberOfCopies);
            Apply(k => Xform.Rotation(o, d, k * Angle), n);
        }

        /// <summary>Mirrors in the plane that holds the axis line and the Z direction (for a line parallel
        /// to Y through (x0, 0, 0): X becomes 2 x0 - X); with Copy, mirrored copies are made instead.</summary>
        public void Symmetry(object Axis, bool Copy)
        {
            AxisOf(Axis, out var o, out var d);
            var n = d.Cross(new V3(0, 0, 1));
            if (n.Length < 1e-12) n = d.Cross(new V3(1, 0, 0));
            Apply(k => Xform.Mirror(o, n), Copy ? 1 : 0);
        }

        void Apply(Func<int, Xform> map, int copies)
        {
            var originals = list.ToList();
            if (copies <= 0)
            {
                var t = map(1);
                foreach (var x in originals) x.Transform(t);
                return;
            }
            for (int k = 1; k <= copies; k++)
            {
                var t = map(k);
                foreach (var x in originals)
                {
                    var c = x.Copy();
                    x.doc.Adopt(c);
                    c.Transform(t);
                    if (AddCopiesToSelectionSet) list.Add(c);
                }
            }
        }

        /// <summary>Accepted; changes no geometry here.</summary>
        public void Smash(bool Feature, object v1 = null, object v2 = null, object v3 = null, object Tolerance = null) { }
    }

    // Machine setup

    public class HostLatheMachineSetup : E.LatheMachineSetup
    {
        public double OutsideDiameter { get; set; } = 20;
        public double InsideDiameter { get; set; }
        public espLatheStockType StockType { get; set; } = espLatheStockType.espBarStock;
        public double PartStockLength { get; set; } = 50;
        public double BarDiameter { get; set; } = 20;
        public HostSpindles Spindles { get; } = new HostSpindles();
        E.Spindles E.ILatheMachineSetup.Spindles => Spindles;
    }

    public class HostSpindles : E.Spindles
    {
        internal readonly List<HostSpindle> List = new List<HostSpindle>
        {
            new HostSpindle { Type = espSpindleType.espSpindleMain, Orientation = 2 },
            new HostSpindle { Type = espSpindleType.espSpindleSub, Orientation = 3 },
        };
        public E.Spindle Add() { var s = new HostSpindle(); List.Add(s); return s; }
        public void Remove(object Index) => List.Remove(Index as HostSpindle ?? List[Convert.ToInt32(Index) - 1]);
        public IEnumerator GetEnumerator() => List.ToList().GetEnumerator();
    }

    /// <summary>A spindle: Type, and Orientation (2 and 3 are horizontal, the others vertical).</summary>
    public class HostSpindle : E.Spindle
    {
        public espSpindleType Type { get; set; }
        public int Orientation { get; set; }
        public E.FeatureChain GetStartTurningProfile() => throw new NotSupportedException();
        public E.CustomMachineAxis GetCustomMachineAxis() => throw new NotSupportedException();
    }

    // Operations

    public class HostOperations : E.Operations
    {
        internal readonly List<HostOperation> List = new List<HostOperation>();
        public int Count => List.Count;
        public HostOperation this[int Index] => List[Index - 1];
        public IEnumerator GetEnumerator() => List.ToList().GetEnumerator();
    }

    /// <summary>The technology of an operation that is not a grooving one.</summary>
    public class HostTechnology { }

    public class HostOperation : E.Operation
    {
        public string Name { get; set; }
        public bool Suppress { get; set; }
        public object Technology { get; set; }
        public HostToolPath ToolPath { get; } = new HostToolPath();
        E.ToolPath E.IOperation.ToolPath => ToolPath;
        public override string ToString() => Name;
    }

    /// <summary>Moves: ElementData holds the start point (0-2), the end point (3-5) and an arc's centre (6-8).</summary>
    public class HostToolPath : E.ToolPath
    {
        internal readonly List<E.ToolPathItem> Items = new List<E.ToolPathItem>();
        public int Count => Items.Count;
        public E.ToolPathItem ItemCopy(int Index)
        {
            var i = Items[Index - 1];
            i.ElementData = (double[])i.ElementData.Clone();
            return i;
        }
        public void Add(ref E.ToolPathItem pToolPathItem) => Items.Add(pToolPathItem);
        public void Remove(int Index, int NumberOfItems) => Items.RemoveRange(Index - 1, NumberOfItems);
        public void Insert(int Index, ref E.ToolPathItem pToolPathItem) => throw new NotSupportedException();
        public void Replace(int Index, ref E.ToolPathItem pToolPathItem) => throw new NotSupportedException();
        public void Close() { }
        public Array ItemCopyArray(int Index, int NumberOfItems) => throw new NotSupportedException();
        public void AddArray(ref Array pVal) => throw new NotSupportedException();
        public void InsertArray(int Index, ref Array pVal) => throw new NotSupportedException();
        public void ReplaceArray(int Index, ref Array pVal) => throw new NotSupportedException();
    }
}
