// Declaration of the ansurView library's test-guide toolbar interface _XTestGuideToolbar, which the
// interop code 016 lacks; the wrapper 003 uses it as a type only, and its interface id is not known here.
namespace ansurView
{
    public interface _XTestGuideToolbar
    {
    }
}
