// Declaration of the ansurView library's event sink helper __XDDTreeView_SinkHelper (as for the other
// source interfaces), which the interop code 016 lacks: each instance relays the tree view's events
// to the one delegate its provider set.
namespace ansurView
{
    using System.Runtime.InteropServices;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XDDTreeView_SinkHelper : __XDDTreeView
    {
        public __XDDTreeView_NodeDragStartEventHandler m_NodeDragStartDelegate;
        public __XDDTreeView_NodeDragOverEventHandler m_NodeDragOverDelegate;
        public __XDDTreeView_NodeDragDropEventHandler m_NodeDragDropDelegate;
        public __XDDTreeView_NodeClickEventHandler m_NodeClickDelegate;
        public int m_dwCookie;

        public void NodeDragStart(MSComctlLib.Node nodSel, ref int AllowedEffects)
        {
            if (this.m_NodeDragStartDelegate != null)
            {
                this.m_NodeDragStartDelegate(nodSel, ref AllowedEffects);
            }
        }

        public void NodeDragOver(ref MSComctlLib.DataObject Data, ref int effect, ref short Button, ref short Shift, ref short State, MSComctlLib.Node Node, ref bool Container)
        {
            if (this.m_NodeDragOverDelegate != null)
            {
                this.m_NodeDragOverDelegate(ref Data, ref effect, ref Button, ref Shift, ref State, Node, ref Container);
            }
        }

        public void NodeDragDrop(ref MSComctlLib.DataObject Data, ref int effect, ref short Button, ref short Shift, MSComctlLib.Node nodRel, short iRel)
        {
            if (this.m_NodeDragDropDelegate != null)
            {
                this.m_NodeDragDropDelegate(ref Data, ref effect, ref Button, ref Shift, nodRel, iRel);
            }
        }

        public void NodeClick(MSComctlLib.Node Node)
        {
            if (this.m_NodeClickDelegate != null)
            {
                this.m_NodeClickDelegate(Node);
            }
        }

        internal __XDDTreeView_SinkHelper()
        {
            this.m_dwCookie = 0;
        }
    }
}
