/*
 * Event sink for XTestGuideToolbar that declares no callbacks and only keeps the owning wrapper.
 */
namespace AxansurView
{
	using System.Runtime.InteropServices;
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXTestGuideToolbarEventMulticaster : ansurView.__XTestGuideToolbar
	{
		private AxXTestGuideToolbar parent;
		public AxXTestGuideToolbarEventMulticaster(AxXTestGuideToolbar parent)
		{
			this.parent = parent;
		}
	}
}
