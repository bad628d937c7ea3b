/*
 * Gives .NET code typed access, through COM interop, to a test-setup component, a window-data
 * object, a set of core utilities and a license-status enum, and sets the assembly version to
 * 4.16.0.0. The interfaces and classes are marked ComImport, so the runtime supplies no bodies: a
 * call leaves managed code and is carried out by the COM object behind the reference. Failing
 * HRESULTs come back as exceptions, not return codes. Some interfaces repeat one member list under
 * different GUIDs. Casting a COM reference to one of them asks the object, through QueryInterface,
 * whether it supports that GUID.
 */
[assembly: System.Reflection.AssemblyVersionAttribute("4.16.0.0")]

namespace ansurCore {
    
    
    /// <summary>
    /// First of five test-setup interfaces with the same members, DispIds and order. A cast to it
    /// succeeds only if the COM object answers QueryInterface for this GUID; otherwise it throws
    /// InvalidCastException. No InterfaceType attribute is given, so the interface is treated as
    /// dual. Its members map to vtable slots after IDispatch's, in declaration order. Moving,
    /// adding or removing a member shifts every later slot, and calls then reach the wrong method.
    /// TypeLibType 16 is the FHidden flag.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("4984F56D-5E9B-11D6-9B30-0050DA3393D8")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface CTestSetup___v1 {
        
        /// <summary>
        /// sPlugInID is marshaled as a BSTR in both directions. The callee gets the caller's string
        /// and may write a new one back, which appears in the caller's variable once the call
        /// returns. Read the ID from that variable after the call rather than keeping the value
        /// passed in. The config data goes in only, as an interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.IConfigData icdDutData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref string sPlugInID);
        
        /// <summary>
        /// Read-write property that takes two vtable slots, get then set. Both accessors repeat the
        /// property's DispId, so late-bound callers using IDispatch reach the same property by that
        /// number.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
        AnsurTypeLib.IActivities ServiceEventsDefinition {
            // The returned interface pointer is wrapped for managed use. The runtime keeps one
            // wrapper per COM object identity, so two gets that return the same COM object give
            // the same wrapper.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
            // In-only setter: the interface pointer is sent to the COM object and nothing comes
            // back. Assigning null sends a null interface pointer.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// bool defaults to VARIANT_BOOL in COM interop. false crosses as 0 and true as -1.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
        bool ReadOnly {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Get-only, with a single vtable slot. The interface gives no way to replace the window
        /// data object, only to fetch it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
        CWindowData WindowData {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// Unlike StoreDUTData, sPlugInID is in-only here, so nothing is written back to the
        /// caller's string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809414)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] string sPlugInID);
        
        /// <summary>
        /// lFileType is a 32-bit int passed by value. No range or allowed set is declared on this
        /// side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809441)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheFileType([System.Runtime.InteropServices.In()] int lFileType);
        
        /// <summary>
        /// Because PreserveSig is not set, the count is the COM method's retval. A failing HRESULT
        /// is thrown as an exception rather than returned, so a number that comes back is the
        /// object's answer, not an error code.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809442)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PlugInsDUTCount();
        
        /// <summary>
        /// In-only interface argument. The caller's wrapper for the test container stays usable
        /// after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809443)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheTemplateRecord([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.ITestContainer itcTestContainer);
        
        /// <summary>
        /// lID is passed by value, and the method returns nothing. An ID the object rejects is
        /// visible to the caller only if the object reports a failing HRESULT, which then arrives
        /// as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809470)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateTestStatusColl([System.Runtime.InteropServices.In()] int lID);
        
        /// <summary>
        /// Same ID shape as UpdateTestStatusColl and the same lack of a result. It is the last slot
        /// of this interface, so any member added after it gets the next slot rather than shifting
        /// existing ones.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809471)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveItem([System.Runtime.InteropServices.In()] int lID);
    }
    
    /// <summary>
    /// Same member list and DispIds as CTestSetup___v1 but its own GUID, so a cast to it issues a
    /// separate QueryInterface. An object may accept one of these GUIDs and refuse another. Code
    /// that works through one view can therefore fail when cast to a sibling view.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("D3C8C550-9380-42E4-8AC8-4F5D6E8DA981")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface CTestSetup___v2 {
        
        /// <summary>
        /// Same in/out contract as in the first view: read sPlugInID from the variable after the
        /// call, since the callee may replace it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.IConfigData icdDutData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref string sPlugInID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
        AnsurTypeLib.IActivities ServiceEventsDefinition {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// The VARIANT_BOOL mapping is the same as in CTestSetup___v1: false is 0 and true is -1.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
        bool ReadOnly {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
        CWindowData WindowData {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        /// <summary>
        /// In-only BSTR. A null managed string goes across as a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809414)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] string sPlugInID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809441)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheFileType([System.Runtime.InteropServices.In()] int lFileType);
        
        /// <summary>
        /// A count that comes back has passed the HRESULT check. Zero is a valid answer here, not a
        /// failure.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809442)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PlugInsDUTCount();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809443)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheTemplateRecord([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.ITestContainer itcTestContainer);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809470)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateTestStatusColl([System.Runtime.InteropServices.In()] int lID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809471)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveItem([System.Runtime.InteropServices.In()] int lID);
    }
    
    /// <summary>
    /// Third view under its own GUID with the first view's slot order. Keep the order in step with
    /// the other four, since slot position, not member name, decides which COM method a call
    /// reaches.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("CA2AB797-F8AD-40FA-A221-977C4949A33C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface CTestSetup___v3 {
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.IConfigData icdDutData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref string sPlugInID);
        
        /// <summary>
        /// Assigning through this view and reading through another view of the same object reaches
        /// the same COM property only if the object implements both interfaces on one state.
        /// Nothing on this side ties them together.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
        AnsurTypeLib.IActivities ServiceEventsDefinition {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
        bool ReadOnly {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Returns the window data as an interface wrapper. Its Apply and Store methods take a
        /// VARIANT argument, as CWindowDataClass shows.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
        CWindowData WindowData {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809414)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] string sPlugInID);
        
        /// <summary>
        /// Same int-by-value argument as in the other views. Passing 0 or a negative value is not
        /// ruled out here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809441)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheFileType([System.Runtime.InteropServices.In()] int lFileType);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809442)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PlugInsDUTCount();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809443)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheTemplateRecord([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.ITestContainer itcTestContainer);
        
        /// <summary>
        /// lID goes in by value. The method has no return value to show whether an item matched.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809470)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateTestStatusColl([System.Runtime.InteropServices.In()] int lID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809471)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveItem([System.Runtime.InteropServices.In()] int lID);
    }
    
    /// <summary>
    /// Fourth view under its own GUID, with the same slots and DispIds. Late-bound calls by DispId
    /// behave the same whichever of the five views the object is reached through.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A379862F-7530-490A-AA13-2816B46ECF49")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface CTestSetup___v4 {
        
        /// <summary>
        /// The ref string must be a variable the caller can let the callee overwrite, since the
        /// marshaled BSTR is copied back into it on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.IConfigData icdDutData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref string sPlugInID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
        AnsurTypeLib.IActivities ServiceEventsDefinition {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
        bool ReadOnly {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
        CWindowData WindowData {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809414)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] string sPlugInID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809441)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheFileType([System.Runtime.InteropServices.In()] int lFileType);
        
        /// <summary>
        /// Same retval rule as in the first view: errors arrive as exceptions, not as a negative
        /// count.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809442)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PlugInsDUTCount();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809443)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheTemplateRecord([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.ITestContainer itcTestContainer);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809470)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateTestStatusColl([System.Runtime.InteropServices.In()] int lID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809471)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveItem([System.Runtime.InteropServices.In()] int lID);
    }
    
    /// <summary>
    /// Fifth view under its own GUID, with the same member list. Of the five, only the GUID on the
    /// interface decides which view a cast requests.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("8C4464B2-1096-422D-B08F-8C6D55D68E53")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface CTestSetup___v5 {
        
        /// <summary>
        /// Same in/out BSTR contract as in the other four views.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.IConfigData icdDutData, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref string sPlugInID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
        AnsurTypeLib.IActivities ServiceEventsDefinition {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027093)]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
        bool ReadOnly {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027104)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
        CWindowData WindowData {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027115)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809414)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveDUTData([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In()] string sPlugInID);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809441)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheFileType([System.Runtime.InteropServices.In()] int lFileType);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809442)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int PlugInsDUTCount();
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809443)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void StoreTheTemplateRecord([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.ITestContainer itcTestContainer);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809470)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateTestStatusColl([System.Runtime.InteropServices.In()] int lID);
        
        /// <summary>
        /// Last slot of this view. It matches RemoveItem's DispId in the other views, so late-bound
        /// removal uses the same number everywhere.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809471)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveItem([System.Runtime.InteropServices.In()] int lID);
    }
    
    /// <summary>
    /// ComImport coclass: new CWindowDataClass() asks COM to create the class registered under this
    /// GUID and throws a COMException if none is registered. TypeLibType 2 is the FCanCreate flag.
    /// ClassInterfaceType.None means no class interface is generated, so callers reach Apply and
    /// Store through the interfaces the class implements.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("73638940-0964-4FAA-B71E-99251991EE6B")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(2)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class CWindowDataClass : _CWindowData, CWindowData {
        
        /// <summary>
        /// vWnd is marshaled as a VARIANT, which is what UnmanagedType.Struct means on an object
        /// parameter. The runtime type of the passed object sets the VARIANT type: an int goes as
        /// VT_I4, a string as VT_BSTR, and null as VT_EMPTY.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Apply([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.In()] object vWnd);
        
        /// <summary>
        /// Marshaled the same way as Apply and in-only, so nothing the callee does to the VARIANT
        /// reaches the caller's variable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Store([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.In()] object vWnd);
    }
    
    /// <summary>
    /// Int-backed enum whose numbers are what crosses the COM boundary. The names are not sent, so
    /// renumbering a member changes the meaning of every status already exchanged or stored.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("8ADA1C12-A9A3-11D4-BF7A-0001029EEF77")]
    public enum EAnsurLicenseStatus {
        
        /// <summary>
        /// default(EAnsurLicenseStatus) is 0, so an unassigned status field reads as this cancelled
        /// value.
        /// </summary>
        ealLicenseCancelled = 0,
        
        /// <summary>
        /// Demo status, value 1. The aliases below reuse it.
        /// </summary>
        ealLicenseDemo = 1,
        
        /// <summary>
        /// Value 2. The last name below shares it.
        /// </summary>
        ealLicenseOK = 2,
        
        /// <summary>
        /// The same statuses under the names the plug-in reads them by.
        /// </summary>
        LC_LIC_USER_CANCEL = ealLicenseCancelled,
        /// <summary>
        /// Alias of 0, so ANSUR_LICENSE_NONE == ealLicenseCancelled is true, and a switch cannot
        /// list both as case labels: the compiler reports a duplicate case value.
        /// </summary>
        ANSUR_LICENSE_NONE = ealLicenseCancelled,
        /// <summary>
        /// Alias of 1. ToString or Enum.GetName on a value of 1 returns one of the names sharing
        /// it, and which one is not guaranteed, so compare values rather than strings.
        /// </summary>
        ANSUR_LICENSE_USER_DEMO = ealLicenseDemo,
        /// <summary>
        /// Third name for 1. Enum.Parse on "elsValidPartial" yields the same value as
        /// "ealLicenseDemo", and equality tests cannot tell them apart.
        /// </summary>
        elsValidPartial = ealLicenseDemo,
        /// <summary>
        /// Alias of 2, so a test such as status == ealLicenseOK is also true for a status set
        /// through this name.
        /// </summary>
        LC_LIC_SET_PROGRAMMING_MODE = ealLicenseOK,
    }
    
    /// <summary>
    /// TypeLibType 11 combines the FAppObject, FCanCreate and FPreDeclId flags (1 + 2 + 8). The
    /// class's extern methods use the same DispIds as the matching utility interface members below.
    /// It declares no SystemOptions member of its own, so reading SystemOptions needs a cast to an
    /// interface that has it, such as GAnsurCoreUtils___v0.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("8ADA1C16-A9A3-11D4-BF7A-0001029EEF77")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(11)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class GAnsurCoreUtilsClass : _GAnsurCoreUtils, GAnsurCoreUtils {
        
        /// <summary>
        /// The BSTR result becomes a managed string, and a null BSTR comes back as null, so callers
        /// should allow for a null caption. iteOwner goes in only, as an interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string CreateTestGuideCaption([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.ITestElement iteOwner);
        
        /// <summary>
        /// The bool is the COM retval, marshaled as VARIANT_BOOL. A failing HRESULT is thrown, not
        /// read as false, so code that treats false as "keep going" sees a failure as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool QueryAbortTest();
        
        /// <summary>
        /// The hwnd value is a 32-bit int. A caller holding an IntPtr must narrow it, and
        /// IntPtr.ToInt32 throws OverflowException if the value does not fit.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ApplyCommonTestGuideSettings([System.Runtime.InteropServices.In()] int hwnd);
        
        /// <summary>
        /// No arguments and no result. From managed code the only outcome visible is a normal
        /// return or an exception from a failing HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ShowRestrictedDemoMsg();
    }
    
    /// <summary>
    /// Dual view in declaration order: the four methods take the first four slots after
    /// IDispatch's, and the SystemOptions getter takes the fifth. GAnsurCoreUtils___v1 repeats this
    /// order under another GUID.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("8ADA1C15-A9A3-11D4-BF7A-0001029EEF77")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface GAnsurCoreUtils___v0 {
        
        /// <summary>
        /// Same BSTR-return marshaling as CreateTestGuideCaption on GAnsurCoreUtilsClass, including
        /// a null result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string CreateTestGuideCaption([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.ITestElement iteOwner);
        
        /// <summary>
        /// Same DispId as QueryAbortTest on the class, so a late-bound call by that number reaches
        /// the same method through either.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool QueryAbortTest();
        
        /// <summary>
        /// Same int hwnd argument as on the class; callers holding an IntPtr must narrow it first.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ApplyCommonTestGuideSettings([System.Runtime.InteropServices.In()] int hwnd);
        
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ShowRestrictedDemoMsg();
        
        /// <summary>
        /// Get-only property in the fifth slot. GAnsurCoreUtilsClass has no counterpart, so this is
        /// reached through this view or GAnsurCoreUtils___v1.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
        AnsurTypeLib.ISystemOptions SystemOptions {
            // The returned ISystemOptions pointer is wrapped for managed use. A failing HRESULT on
            // the get raises an exception instead of yielding null.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
    }
    
    /// <summary>
    /// Second utility view under its own GUID, with the same five members, order and DispIds as
    /// GAnsurCoreUtils___v0. A cast to it succeeds only if the object answers QueryInterface for
    /// this GUID.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("D0F40C26-BCFD-11D5-9B30-0050DA3393D8")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(16)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface GAnsurCoreUtils___v1 {
        
        /// <summary>
        /// Same caption contract as in GAnsurCoreUtils___v0: the BSTR result may come back null.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        string CreateTestGuideCaption([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.InteropServices.In()] AnsurTypeLib.ITestElement iteOwner);
        
        /// <summary>
        /// VARIANT_BOOL retval, as in the other utility view; failures arrive as exceptions.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool QueryAbortTest();
        
        /// <summary>
        /// 32-bit int handle argument. Narrow an IntPtr before the call, since ToInt32 throws when
        /// the value does not fit.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ApplyCommonTestGuideSettings([System.Runtime.InteropServices.In()] int hwnd);
        
        /// <summary>
        /// Slot four. It shares its DispId with ShowRestrictedDemoMsg on the class and on
        /// GAnsurCoreUtils___v0.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ShowRestrictedDemoMsg();
        
        /// <summary>
        /// Fifth and last slot, and its DispId matches SystemOptions in GAnsurCoreUtils___v0. A
        /// member added after it takes a new slot without shifting existing ones.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
        AnsurTypeLib.ISystemOptions SystemOptions {
            // Returns an interface wrapper. Repeated gets of the same COM object give the same
            // managed wrapper.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(1745027076)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
    }
}
