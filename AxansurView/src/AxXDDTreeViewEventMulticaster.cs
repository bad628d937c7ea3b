/*
 * Receives the tree view's drag-and-drop and click callbacks through its COM event interface and
 * forwards each one to the owning AxXDDTreeView as an event-argument object. By-ref callback
 * arguments are copied into that object before the raise call and copied back out after it, so
 * handlers can change what the control receives.
 */
namespace AxansurView
{
	using System.Runtime.InteropServices;
	
	[ClassInterface(ClassInterfaceType.None)]
	public class AxXDDTreeViewEventMulticaster : ansurView.__XDDTreeView
	{
		private AxXDDTreeView parent;
		public AxXDDTreeViewEventMulticaster(AxXDDTreeView parent)
		{
			this.parent = parent;
		}
		
		/// <summary>
		/// Example: the control passes allowedEffects 3; if e.allowedEffects holds 1 after the
		/// raise call, the control reads back 1.
		/// </summary>
		public virtual  void NodeDragStart(MSComctlLib.Node nodSel, ref int allowedEffects)
		{
			__XDDTreeView_NodeDragStartEvent e = new __XDDTreeView_NodeDragStartEvent(nodSel, allowedEffects);
			parent.RaiseOnNodeDragStart(parent, e);
			allowedEffects = e.allowedEffects;
		}
		
		/// <summary>
		/// node is passed by value and is not copied back; every other argument is written back
		/// from e.
		/// </summary>
		public virtual  void NodeDragOver(ref MSComctlLib.DataObject data, ref int effect, ref short button, ref short shift, ref short state, MSComctlLib.Node node, ref bool container)
		{
			__XDDTreeView_NodeDragOverEvent e = new __XDDTreeView_NodeDragOverEvent(data, effect, button, shift, state, node, container);
			parent.RaiseOnNodeDragOver(parent, e);
			data = e.data;
			effect = e.effect;
			button = e.button;
			shift = e.shift;
			state = e.state;
			container = e.container;
		}
		
		/// <summary>
		/// nodRel and iRel are by value, so only data, effect, button and shift flow back to the
		/// control.
		/// </summary>
		public virtual  void NodeDragDrop(ref MSComctlLib.DataObject data, ref int effect, ref short button, ref short shift, MSComctlLib.Node nodRel, short iRel)
		{
			__XDDTreeView_NodeDragDropEvent e = new __XDDTreeView_NodeDragDropEvent(data, effect, button, shift, nodRel, iRel);
			parent.RaiseOnNodeDragDrop(parent, e);
			data = e.data;
			effect = e.effect;
			button = e.button;
			shift = e.shift;
		}
		
		public virtual  void NodeClick(MSComctlLib.Node node)
		{
			__XDDTreeView_NodeClickEvent e = new __XDDTreeView_NodeClickEvent(node);
			parent.RaiseOnNodeClick(parent, e);
		}
	}
}
