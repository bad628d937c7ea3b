// The plug-in's resources (Properties/Resources.resx, embedded as PlugInEntry.Properties.Resources):
// the icons get_Icon reads through the ResourceManager.
namespace PlugInEntry.Properties
{
    internal class Resources
    {
        private static System.Resources.ResourceManager resourceManager;

        internal static System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (resourceManager == null)
                    resourceManager = new System.Resources.ResourceManager("PlugInEntry.Properties.Resources", typeof(Resources).Assembly);
                return resourceManager;
            }
        }
    }
}
