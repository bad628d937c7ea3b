/*
 * Sink for the standard list's event interface that forwards SelectionChange to its delegate when
 * set and stores its Advise cookie.
 */
namespace ansurView
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using MSComctlLib;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __XStandardList_SinkHelper : __XStandardList
    {
        public __XStandardList_SelectionChangeEventHandler m_SelectionChangeDelegate;
        public int m_dwCookie;

        /// <summary>
        /// PrematchWord and PrefixWord are by ref and can be changed by the handler; SelectionState
        /// is passed by value.
        /// </summary>
        public void SelectionChange(ref string PrematchWord, ref string PrefixWord, EListChange SelectionState)
        {
            if (this.m_SelectionChangeDelegate != null)
            {
                this.m_SelectionChangeDelegate(ref PrematchWord, ref PrefixWord, SelectionState);
            }
        }

        internal __XStandardList_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_SelectionChangeDelegate = null;
        }
    }
}
