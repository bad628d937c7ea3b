// Declaration of the ansurView library's enum EListChange, which the interop code 016 lacks.
namespace ansurView
{
    /// <summary>Its values are the control's own and unknown here; none is named by the callers.</summary>
    public enum EListChange
    {
    }
}
