/*
 * Hosts a COM outlook-bar style control. Items are added with a caption, an image and an optional
 * tag, and the control's item-click notification becomes the ItemClick event carrying the caption
 * and tag. AddItem converts the .NET Image to a StdPicture for the call and converts the picture
 * the control hands back into an Image again. Events go from the control into the
 * AxXOutlookBarEventMulticaster, which CreateSink connects once AttachInterfaces has set ocx, then
 * through RaiseOnItemClick to the subscribed handlers.
 */
namespace AxansurView
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using stdole;

    [DefaultEvent("ItemClick"), AxHost.ClsidAttribute("{03d6f9d7-bcff-11d5-9b30-0050da3393d8}"), DesignTimeVisible(true)]
    public class AxXOutlookBar : AxHostStandIn.AxHostBase
    {
        private ansurView._XOutlookBar ocx;
        private AxXOutlookBarEventMulticaster eventMulticaster;
        private ConnectionPointCookie cookie;
        private __XOutlookBar_ItemClickEventHandler itemClickHandler;
        
        public AxXOutlookBar() : base("03d6f9d7-bcff-11d5-9b30-0050da3393d8")
        {
        }

        public event __XOutlookBar_ItemClickEventHandler ItemClick
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.itemClickHandler = ((__XOutlookBar_ItemClickEventHandler)(System.Delegate.Combine(this.itemClickHandler, value)));
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.itemClickHandler = ((__XOutlookBar_ItemClickEventHandler)(System.Delegate.Remove(this.itemClickHandler, value)));
            }
        }

        /// <summary>
        /// The two-argument form has no tag, so it calls the COM method through reflection with
        /// Missing.Value in the third slot, which makes the tag count as omitted.
        /// </summary>
        public virtual void AddItem(ref string sCaption, ref System.Drawing.Image ipdPic)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AddItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            stdole.StdPicture ipdPicConvert = ((StdPicture)(GetIPictureFromPicture(ipdPic)));
            object[] args;
            System.Type t;
            System.Reflection.MethodInfo m;
            args = new object[3];
            args[0] = sCaption;
            args[1] = ipdPicConvert;
            args[2] = System.Reflection.Missing.Value;
            t = typeof(ansurView._XOutlookBar);
            // Looks up AddItem on the interface type by name and invokes it on ocx.
            m = t.GetMethod("AddItem");
            m.Invoke(this.ocx, args);
            // Reflection writes by-reference results back into args, so the caption and picture
            // are read from the array after the call rather than from the locals.
            sCaption = ((string)(args[0]));
            ipdPicConvert = ((StdPicture)(args[1]));
            // The control may have replaced the picture; converting it back lets the caller's
            // ipdPic reflect that.
            ipdPic = GetPictureFromIPicture(ipdPicConvert);
        }

        /// <summary>
        /// The three-argument form calls the interface directly; sCaption and vTag come back
        /// through their ref parameters, and only the picture needs converting both ways.
        /// </summary>
        public virtual void AddItem(ref string sCaption, ref System.Drawing.Image ipdPic, ref object vTag)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AddItem", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            stdole.StdPicture ipdPicConvert = ((StdPicture)(GetIPictureFromPicture(ipdPic)));
            this.ocx.AddItem(ref sCaption, ref ipdPicConvert, ref vTag);
            ipdPic = GetPictureFromIPicture(ipdPicConvert);
        }

        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxXOutlookBarEventMulticaster(this);
                // If connecting fails the exception is discarded and ItemClick never fires.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ansurView.__XOutlookBar));
            }
            catch (Exception )
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception )
            {
            }
        }

        protected override void AttachInterfaces()
        {
            try
            {
                // A failed cast leaves ocx null, and AddItem then throws
                // InvalidActiveXStateException.
                this.ocx = ((ansurView._XOutlookBar)(this.GetOcx()));
            }
            catch (Exception )
            {
            }
        }

        internal void RaiseOnItemClick(object sender, __XOutlookBar_ItemClickEvent e)
        {
            if ((this.itemClickHandler != null))
            {
                this.itemClickHandler(sender, e);
            }
        }
    }

    public delegate void __XOutlookBar_ItemClickEventHandler(object sender, __XOutlookBar_ItemClickEvent e);

    /// <summary>
    /// The caption and tag are writable so handlers can change them before they are returned to the
    /// control.
    /// </summary>
    public class __XOutlookBar_ItemClickEvent
    {
        public string sItemCaption;
        public object vItemTag;

        public __XOutlookBar_ItemClickEvent(string sItemCaption, object vItemTag)
        {
            this.sItemCaption = sItemCaption;
            this.vItemTag = vItemTag;
        }
    }

    [ClassInterface(ClassInterfaceType.None)]
    public class AxXOutlookBarEventMulticaster : ansurView.__XOutlookBar
    {
        private AxXOutlookBar parent;

        public AxXOutlookBarEventMulticaster(AxXOutlookBar parent)
        {
            this.parent = parent;
        }

        /// <summary>
        /// Both values are copied into the event object and the handlers run; then e.sItemCaption
        /// and e.vItemTag are written back to the control's by-reference parameters.
        /// </summary>
        public virtual void ItemClick(ref string sItemCaption, ref object vItemTag)
        {
            __XOutlookBar_ItemClickEvent e = new __XOutlookBar_ItemClickEvent(sItemCaption, vItemTag);
            this.parent.RaiseOnItemClick(this.parent, e);
            sItemCaption = e.sItemCaption;
            vItemTag = e.vItemTag;
        }
    }
}
