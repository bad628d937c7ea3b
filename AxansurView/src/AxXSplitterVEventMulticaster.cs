/*
 * Receives the splitter's SizeControls callback and re-raises it on the owning AxXSplitterV. x is
 * by value, so handlers cannot send a changed value back to the control.
 */
namespace AxansurView
{
	using System.Runtime.InteropServices;
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXSplitterVEventMulticaster : ansurView.__XSplitterV
	{
		private AxXSplitterV parent;
		public AxXSplitterVEventMulticaster(AxXSplitterV parent)
		{
			this.parent = parent;
		}
		
		public virtual  void SizeControls(float x)
		{
			__XSplitterV_SizeControlsEvent e = new __XSplitterV_SizeControlsEvent(x);
			parent.RaiseOnSizeControls(parent, e);
		}
	}
}
