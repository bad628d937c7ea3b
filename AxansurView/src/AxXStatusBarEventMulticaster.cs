/*
 * Receives XStatusBar callbacks and re-raises them on the owning AxXStatusBar with the wrapper as
 * sender.
 */
namespace AxansurView
{
	using System;
	using System.Runtime.InteropServices;
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXStatusBarEventMulticaster : ansurView.__XStatusBar
	{
		private AxXStatusBar parent;
		public AxXStatusBarEventMulticaster(AxXStatusBar parent)
		{
			this.parent = parent;
		}
		
		public virtual  void Click()
		{
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnClickEvent(parent, e);
		}
		
		/// <summary>
		/// iLng goes out in the argument object and comes back from e.iLng, so if a handler changes
		/// it from 2 to 0, the control sees 0.
		/// </summary>
		public virtual  void LngSelect(ref short iLng)
		{
			__XStatusBar_LngSelectEvent e = new __XStatusBar_LngSelectEvent(iLng);
			parent.RaiseOnLngSelect(parent, e);
			iLng = e.iLng;
		}
	}
}
