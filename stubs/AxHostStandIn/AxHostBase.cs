// Stand-in for System.Windows.Forms.AxHost, whose Mono version throws on every non-Windows system.
// One plain base control for all the Ax wrappers: instead of an ActiveX control it hosts a managed
// stand-in object for the control's COM object.
//
// How a wrapper derives:
//   - its base line names this class instead of AxHost:  public class AxXFoo : AxHostStandIn.AxHostBase
//     (the project adds  <Using Include="System.Windows.Forms.AxHost" Static="true" />  so that the
//     unqualified ClsidAttribute, InvalidActiveXStateException and ActiveXInvokeKind still name
//     AxHost's own types; OcxState keeps the type System.Windows.Forms.AxHost.State);
//   - its constructor passes the CLSID as before:  base("17ef4931-647e-11d4-bf79-0050da3393d8");
//   - it overrides AttachInterfaces (ocx = (IFoo)GetOcx()), CreateSink and DetachSink as before;
//   - AxHost's static helpers (GetColorFromOleColor, GetOleColorFromColor, GetPictureFromIPicture,
//     GetIPictureFromPicture) are called unqualified, so they are this class's ones;
//   - SetAboutBoxDelegate takes this class's AboutBoxDelegate (unqualified);
//   - it makes its event cookie with this class's ConnectionPointCookie (unqualified), never with
//     System.Windows.Forms.AxHost.ConnectionPointCookie (Mono's throws, even in its finalizer).
//
// How the stand-in object is found: GetOcx() gives an instance of the one class, not [ComImport],
// whose [Guid] is the control's CLSID, looked for in the wrapper's assembly, the assemblies it
// references (and theirs), and the assemblies already loaded. The object is made in the constructor,
// then AttachInterfaces and CreateSink run, so the wrapper works at once. Where no such class is found,
// GetOcx() gives null and the wrapper's members throw InvalidActiveXStateException, as for an
// unregistered control. A stand-in that is a Control is shown filling this control. A stand-in that
// raises events implements IStandInEventSource. EndInit, as AxHost's, creates the parent's handle: a
// parent UserControl raises its Load there, inside its InitializeComponent.
namespace AxHostStandIn
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Drawing;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using Microsoft.VisualBasic.Compatibility.VB6;

    public abstract class AxHostBase : Control, ISupportInitialize
    {
        private static readonly Dictionary<Guid, Type> standIns = new Dictionary<Guid, Type>();

        private readonly Guid clsid;
        private readonly object instance;
        private AboutBoxDelegate aboutBoxDelegate;

        /// <summary>As AxHost's own (protected there, so a wrapper names this one, unqualified).</summary>
        protected delegate void AboutBoxDelegate();

        protected AxHostBase(string clsid) : this(clsid, 0)
        {
        }

        protected AxHostBase(string clsid, int flags)
        {
            this.clsid = new Guid(clsid);
            Type standIn = FindStandIn(this.clsid, GetType().Assembly);
            if (standIn == null)
            {
                return;
            }
            instance = Activator.CreateInstance(standIn);
            Control control = instance as Control;
            if (control != null)
            {
                control.Dock = DockStyle.Fill;
                Controls.Add(control);
            }
            AttachInterfaces();
            CreateSink();
        }

        /// <summary>The control's saved state; kept as given (the stand-ins keep their state themselves).</summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public AxHost.State OcxState { get; set; }

        [Browsable(false)]
        public bool HasAboutBox
        {
            get { return aboutBoxDelegate != null; }
        }

        /// <summary>The stand-in object for the control's COM object, or null.</summary>
        public object GetOcx()
        {
            return instance;
        }

        public void BeginInit()
        {
        }

        /// <summary>
        /// As AxHost's: creates the parent's handle, so a parent UserControl raises its Load here, inside its
        /// InitializeComponent (on Windows the control is in-place active when this returns).
        /// </summary>
        public void EndInit()
        {
            Control host = Parent;
            if (host != null && !host.IsHandleCreated)
            {
                host.CreateControl();
                host.ParentChanged += delegate
                {
                    if (host.Parent != null && !host.Parent.IsHandleCreated)
                    {
                        host.Parent.HandleCreated += delegate { MoveIntoParentWindow(host); };
                    }
                };
            }
        }

        /// <summary>
        /// Mono moves a window made before its control was added into the parent's window only for the controls
        /// visible when the parent is shown (a panel hidden then, shown later, stayed out of sight): the parent's
        /// window takes it when made, as on Windows.
        /// </summary>
        private static void MoveIntoParentWindow(Control host)
        {
            Type xplat = typeof(Control).Assembly.GetType("System.Windows.Forms.XplatUI");
            if (xplat != null && host.Parent != null && host.Parent.IsHandleCreated && host.IsHandleCreated)
            {
                const BindingFlags Internal = BindingFlags.NonPublic | BindingFlags.Static;
                xplat.GetMethod("SetParent", Internal).Invoke(null, new object[] { host.Handle, host.Parent.Handle });
            }
        }

        protected virtual void AttachInterfaces()
        {
        }

        protected virtual void CreateSink()
        {
        }

        protected virtual void DetachSink()
        {
        }

        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
            aboutBoxDelegate = d;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                DetachSink();
            }
            base.Dispose(disposing);
        }

        protected static Color GetColorFromOleColor(uint color)
        {
            return ColorTranslator.FromOle(unchecked((int)color));
        }

        protected static uint GetOleColorFromColor(Color color)
        {
            return unchecked((uint)ColorTranslator.ToOle(color));
        }

        protected static object GetIPictureFromPicture(Image image)
        {
            return image == null ? null : new ImagePicture(image, ImagePicture.PictureTypeBitmap);
        }

        protected static Image GetPictureFromIPicture(object picture)
        {
            ImagePicture standIn = picture as ImagePicture;
            return standIn == null ? null : standIn.Image;
        }

        private static Type FindStandIn(Guid clsid, Assembly wrapperAssembly)
        {
            lock (standIns)
            {
                Type found;
                if (standIns.TryGetValue(clsid, out found))
                {
                    return found;
                }
                HashSet<string> seen = new HashSet<string>();
                Queue<Assembly> pending = new Queue<Assembly>();
                pending.Enqueue(wrapperAssembly);
                foreach (Assembly loaded in AppDomain.CurrentDomain.GetAssemblies())
                {
                    pending.Enqueue(loaded);
                }
                while (found == null && pending.Count > 0)
                {
                    Assembly assembly = pending.Dequeue();
                    if (assembly.IsDynamic || assembly.GlobalAssemblyCache || !seen.Add(assembly.FullName))
                    {
                        continue;
                    }
                    found = Array.Find(TypesOf(assembly), t => IsStandInFor(t, clsid));
                    foreach (AssemblyName reference in assembly.GetReferencedAssemblies())
                    {
                        if (seen.Contains(reference.FullName))
                        {
                            continue;
                        }
                        try
                        {
                            pending.Enqueue(Assembly.Load(reference));
                        }
                        catch (Exception)
                        {
                            // A reference that is not on this machine holds no stand-in.
                        }
                    }
                }
                standIns[clsid] = found;
                return found;
            }
        }

        private static Type[] TypesOf(Assembly assembly)
        {
            try
            {
                return assembly.GetTypes();
            }
            catch (ReflectionTypeLoadException e)
            {
                return Array.FindAll(e.Types, t => t != null);
            }
        }

        private static bool IsStandInFor(Type type, Guid clsid)
        {
            return type.IsClass && !type.IsAbstract && !type.IsImport
                && type.IsDefined(typeof(GuidAttribute), false) && type.GUID == clsid;
        }

        /// <summary>
        /// Stand-in for AxHost.ConnectionPointCookie: connects the wrapper's event sink to the stand-in
        /// object when that object implements IStandInEventSource (else the control raises no events).
        /// </summary>
        public class ConnectionPointCookie
        {
            private readonly IStandInEventSource source;
            private object sink;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                this.source = source as IStandInEventSource;
                this.sink = sink;
                if (this.source != null)
                {
                    this.source.Advise(sink);
                }
            }

            public void Disconnect()
            {
                if (source != null && sink != null)
                {
                    source.Unadvise(sink);
                }
                sink = null;
            }
        }
    }
}
