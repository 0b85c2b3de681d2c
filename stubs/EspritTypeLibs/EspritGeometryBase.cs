// Stand-in for the host's geometry base type library (namespace EspritGeometryBase): the
// interfaces of the plain geometry shapes, with only the members that the project's code uses.
namespace EspritGeometryBase
{
    /// <summary>Any plain geometry shape; its start and end are Nothing where it has none.</summary>
    public interface ComGeoBase
    {
        IComPoint GetStartPoint();
        IComPoint GetEndPoint();
    }

    public interface IComPoint : ComGeoBase
    {
        double X { get; set; }
        double Y { get; set; }
        double Z { get; set; }
        void SetXyz(double X, double Y, double Z);
    }

    public interface IComVector
    {
        double X { get; set; }
        double Y { get; set; }
        double Z { get; set; }
        void SetXyz(double X, double Y, double Z);
    }

    public interface IComSegment : ComGeoBase
    {
        IComPoint StartPoint { get; set; }
        IComPoint EndPoint { get; set; }
    }

    /// <summary>An arc: centre, radius, and angles measured from U towards V.</summary>
    public interface IComArc : ComGeoBase
    {
        IComPoint CenterPoint { get; set; }
        double Radius { get; set; }
        double StartAngle { get; set; }
        double EndAngle { get; set; }
        IComVector U { get; set; }
        IComVector V { get; set; }
    }

    /// <summary>An endless line through Point along Vector.</summary>
    public interface IComLine : ComGeoBase
    {
        IComPoint Point { get; set; }
        IComVector Vector { get; set; }
    }
}
