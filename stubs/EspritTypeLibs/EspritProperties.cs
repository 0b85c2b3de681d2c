// Stand-in for the host's properties type library (namespace EspritProperties): the custom
// properties that the host keeps on features, as interfaces; the host stand-in holds them.
using System.Collections;
using EspritConstants;

namespace EspritProperties
{
    public interface CustomProperties : IEnumerable
    {
        int Count { get; }
        CustomProperty Add(string Name, string Caption, espPropertyType VariableType, object Value = null);
    }

    /// <summary>One property; a folder property is also a CustomProperties.</summary>
    public interface CustomProperty
    {
        string Name { get; }
        string Caption { get; set; }
        object Value { get; set; }
        espPropertyType VariableType { get; }
    }
}
