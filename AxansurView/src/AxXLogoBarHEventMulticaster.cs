/*
 * Event sink for XLogoBarH; it declares no callbacks of its own, so it only records the owning
 * wrapper and raises nothing on it.
 */
namespace AxansurView
{
	using System.Runtime.InteropServices;
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXLogoBarHEventMulticaster : ansurView.__XLogoBarH
	{
		private AxXLogoBarH parent;
		public AxXLogoBarHEventMulticaster(AxXLogoBarH parent)
		{
			this.parent = parent;
		}
	}
}
