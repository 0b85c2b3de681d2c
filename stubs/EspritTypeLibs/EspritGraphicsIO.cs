// Stand-in for the host's graphics input/output type library (namespace EspritGraphicsIO): the
// host's declarations import its namespace; nothing in it is used.
namespace EspritGraphicsIO
{
    public interface IGraphicsIO { }
}
