/*
 * Implements the XLimitView COM event interface and turns each callback into a .NET event on the
 * owning AxXLimitView, passing the wrapper rather than this object as sender.
 */
namespace AxansurView
{
	using System;
	using System.Runtime.InteropServices;
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXLimitViewEventMulticaster : ansurView.__XLimitView
	{
		private AxXLimitView parent;
		public AxXLimitViewEventMulticaster(AxXLimitView parent)
		{
			this.parent = parent;
		}
		
		public virtual  void UnitChanged(AnsurTypeLib.ILimit ilmLimit)
		{
			__XLimitView_UnitChangedEvent e = new __XLimitView_UnitChangedEvent(ilmLimit);
			parent.RaiseOnUnitChanged(parent, e);
		}
		
		/// <summary>
		/// The callback carries no data, so an empty EventArgs is raised.
		/// </summary>
		public virtual  void LimitRemoved()
		{
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnLimitRemoved(parent, e);
		}
	}
}
