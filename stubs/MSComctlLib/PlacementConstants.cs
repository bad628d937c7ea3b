// Declaration of Windows' common-controls library's PlacementConstants (a tab strip's placement), as
// ansurView uses it: as a type only.
namespace MSComctlLib
{
    public enum PlacementConstants
    {
    }
}
