// Stand-in for the host's features type library (namespace EspritFeatures): named by the host's
// declarations only.
namespace EspritFeatures
{
    public interface ComFeatureElement { }
    public interface ComFreeFormFeatureElement { }
}
