// Declaration of Windows' common-controls library's Nodes (a COM interface), as ansurView uses it: as a type only.
namespace MSComctlLib
{
    public interface Nodes
    {
    }
}
