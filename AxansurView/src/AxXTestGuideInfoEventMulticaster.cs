/*
 * Event sink for XTestGuideInfo with no callbacks; it only stores the owning wrapper.
 */
namespace AxansurView
{
	using System.Runtime.InteropServices;
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXTestGuideInfoEventMulticaster : ansurView.__XTestGuideInfo
	{
		private AxXTestGuideInfo parent;
		public AxXTestGuideInfoEventMulticaster(AxXTestGuideInfo parent)
		{
			this.parent = parent;
		}
	}
}
