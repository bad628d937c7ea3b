/*
 * Event sink for XLogoBarV that declares no callbacks; it only keeps a reference to the owning
 * wrapper.
 */
namespace AxansurView
{
	using System.Runtime.InteropServices;
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXLogoBarVEventMulticaster : ansurView.__XLogoBarV
	{
		private AxXLogoBarV parent;
		public AxXLogoBarVEventMulticaster(AxXLogoBarV parent)
		{
			this.parent = parent;
		}
	}
}
