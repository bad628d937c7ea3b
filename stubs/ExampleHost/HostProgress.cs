// Example host: the progress object the host hands to IPlugIn.Initialize (IProgress declares no
// member the plug-in calls).
using AnsurTypeLib;

namespace ExampleHost
{
    public class HostProgress : IProgress
    {
    }
}
