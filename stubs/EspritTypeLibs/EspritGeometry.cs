// Stand-in for the host's geometry type library (namespace EspritGeometry): the creatable shapes
// (ComPoint, ComVector, ComSegment, ComArc, ComLine) as coclass interfaces over managed classes
// that hold and compute the geometry for real.
using System;
using System.Runtime.InteropServices;
using EspritGeometryBase;

namespace EspritGeometry
{
    [ComImport, Guid("6D1C0A01-3B1E-4C55-9E60-5A7B0C000001"), CoClass(typeof(ComPointClass))]
    public interface ComPoint : IComPoint { }

    [ComImport, Guid("6D1C0A01-3B1E-4C55-9E60-5A7B0C000002"), CoClass(typeof(ComVectorClass))]
    public interface ComVector : IComVector { }

    [ComImport, Guid("6D1C0A01-3B1E-4C55-9E60-5A7B0C000003"), CoClass(typeof(ComSegmentClass))]
    public interface ComSegment : IComSegment { }

    [ComImport, Guid("6D1C0A01-3B1E-4C55-9E60-5A7B0C000004"), CoClass(typeof(ComArcClass))]
    public interface ComArc : IComArc { }

    [ComImport, Guid("6D1C0A01-3B1E-4C55-9E60-5A7B0C000005"), CoClass(typeof(ComLineClass))]
    public interface ComLine : IComLine { }

    public class ComPointClass : ComPoint
    {
        public double X { get; set; }
        public double Y { get; set; }
        public double Z { get; set; }
        public void SetXyz(double x, double y, double z) { X = x; Y = y; Z = z; }
        public IComPoint GetStartPoint() { return this; }
        public IComPoint GetEndPoint() { return this; }
    }

    public class ComVectorClass : ComVector
    {
        public double X { get; set; }
        public double Y { get; set; }
        public double Z { get; set; }
        public void SetXyz(double x, double y, double z) { X = x; Y = y; Z = z; }
    }

    public class ComSegmentClass : ComSegment
    {
        public IComPoint StartPoint { get; set; } = new ComPointClass();
        public IComPoint EndPoint { get; set; } = new ComPointClass();
        public IComPoint GetStartPoint() { return StartPoint; }
        public IComPoint GetEndPoint() { return EndPoint; }
    }

    public class ComArcClass : ComArc
    {
        public IComPoint CenterPoint { get; set; } = new ComPointClass();
        public double Radius { get; set; }
        public double StartAngle { get; set; }
        public double EndAngle { get; set; }
        public IComVector U { get; set; } = new ComVectorClass { X = 1 };
        public IComVector V { get; set; } = new ComVectorClass { Y = 1 };

        /// <summary>The point of the arc at the given angle from U towards V.</summary>
        public IComPoint PointAt(double angle)
        {
            double c = Math.Cos(angle) * Radius, s = Math.Sin(angle) * Radius;
            var p = new ComPointClass();
            p.SetXyz(CenterPoint.X + c * U.X + s * V.X, CenterPoint.Y + c * U.Y + s * V.Y, CenterPoint.Z + c * U.Z + s * V.Z);
            return p;
        }

        public IComPoint GetStartPoint() { return PointAt(StartAngle); }
        public IComPoint GetEndPoint() { return PointAt(EndAngle); }
    }

    public class ComLineClass : ComLine
    {
        public IComPoint Point { get; set; } = new ComPointClass();
        public IComVector Vector { get; set; } = new ComVectorClass { X = 1 };
        public IComPoint GetStartPoint() { return null; }
        public IComPoint GetEndPoint() { return null; }
    }
}
