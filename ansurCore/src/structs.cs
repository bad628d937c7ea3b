/*
 * Declares managed wrappers for COM classes and the plumbing that delivers one COM event to .NET
 * handlers. Adding a handler to __CCallBack_EventProvider looks up a connection point on the
 * wrapped container on first use, advises it with a new __CCallBack_SinkHelper and stores that
 * helper with its cookie. When the COM source raises the event, the helper forwards the name and
 * data to its stored delegate. Removing a handler unadvises the matching helper, and removing the
 * last one releases the connection point, so the next add starts over. The extern classes bind
 * each member to the COM object, marshaling strings as BSTR and objects as interfaces.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Threading;

namespace ansurCore
{
	/// <summary>
	/// Sink object handed to the connection point in add_ReceivedEvent; calls to ReceivedEvent are
	/// passed on to one managed delegate.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class __CCallBack_SinkHelper : __CCallBack
	{
		/// <summary>
		/// Assigned by add_ReceivedEvent only after Advise returns, so an event that arrives in
		/// between finds null and ReceivedEvent returns without doing anything.
		/// </summary>
		public __CCallBack_ReceivedEventEventHandler m_ReceivedEventDelegate;
		/// <summary>
		/// Cookie from Advise; remove_ReceivedEvent hands it back to Unadvise to detach exactly
		/// this sink.
		/// </summary>
		public int m_dwCookie;

		public void ReceivedEvent(ref string eventName, ref Array eventData)
		{
			__CCallBack_ReceivedEventEventHandler receivedEventDelegate;
			// The field is read once into a local, so a concurrent reset to null between the check
			// and the call cannot lead to invoking null. Both arguments are ref, so changes the
			// handler makes to them reach the caller of ReceivedEvent.
			if ((receivedEventDelegate = m_ReceivedEventDelegate) == null)
			{
				return;
			}
			receivedEventDelegate(ref eventName, ref eventData);
		}

		/// <summary>
		/// Starts unattached, with cookie 0 and no delegate, until add_ReceivedEvent fills in both.
		/// </summary>
		internal __CCallBack_SinkHelper()
		{
			m_dwCookie = 0;
			m_ReceivedEventDelegate = null;
		}
	}
	internal sealed partial class __CCallBack_EventProvider : __CCallBack_Event, IDisposable
	{
		/// <summary>
		/// COM object passed to the constructor; only Init uses it, to find the connection point.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// One helper per add_ReceivedEvent call, kept in add order; null before the first add and
		/// again after the last remove.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// Null before the first add and after the last handler is removed, which is what makes
		/// add_ReceivedEvent call Init again.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Asks the container for the connection point of the event interface whose ID is built
		/// from the bytes below, then starts an empty helper list. A failed lookup surfaces as an
		/// exception from FindConnectionPoint and leaves m_ConnectionPoint null.
		/// </summary>
		private void Init()
		{
			Guid guid;
			byte[] b = new byte[16]
			{
				145,
				127,
				130,
				167,
				27,
				135,
				212,
				17,
				191,
				121,
				0,
				1,
				2,
				158,
				239,
				119
			};
			// The Guid(byte[]) constructor needs exactly 16 bytes and reads its first three fields
			// in little-endian order.
			guid = new Guid(b);
			System.Runtime.InteropServices.ComTypes.IConnectionPoint ppCP = null;
			m_ConnectionPointContainer.FindConnectionPoint(ref guid, out ppCP);
			m_ConnectionPoint = ppCP;
			// A fresh list on every (re)acquire keeps helpers from an earlier connection out of
			// the new one.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// Runs under a lock on the provider, so adds and removes see a consistent list and
		/// connection point. Each call advises a new sink, so adding the same delegate twice gives
		/// two sinks and the handler runs twice per event.
		/// </summary>
		public void add_ReceivedEvent(__CCallBack_ReceivedEventEventHandler h)
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__CCallBack_SinkHelper obj = new __CCallBack_SinkHelper();
				int pdwCookie = 0;
				// If Advise throws, the helper is never stored and finally still releases the
				// lock.
				m_ConnectionPoint.Advise(obj, out pdwCookie);
				obj.m_dwCookie = pdwCookie;
				obj.m_ReceivedEventDelegate = h;
				// Stored so remove_ReceivedEvent can find it by delegate and unadvise it by
				// cookie.
				m_aEventSinkHelpers.Add(obj);
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Takes the same lock as add_ReceivedEvent. Scans helpers in add order and removes only
		/// the first whose delegate Equals h, so each call drops one of several duplicate
		/// registrations. A delegate that was never added, or a call made before any add, changes
		/// nothing.
		/// </summary>
		public void remove_ReceivedEvent(__CCallBack_ReceivedEventEventHandler h)
		{
			Monitor.Enter(this);
			try
			{
				if (m_aEventSinkHelpers != null)
				{
					int count = m_aEventSinkHelpers.Count;
					for (int i = 0; i < count; i++)
					{
						__CCallBack_SinkHelper obj = (__CCallBack_SinkHelper)m_aEventSinkHelpers[i];
						if (obj.m_ReceivedEventDelegate != null && obj.m_ReceivedEventDelegate.Equals(h))
						{
							// The break right after this removal stops the loop before it indexes
							// into the shortened list.
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(obj.m_dwCookie);
							// count is the size before this removal, so a value of 1 means the
							// list is now empty. For example, with one helper, removing it
							// releases the COM connection point and nulls both fields, and the
							// next add runs Init again.
							if (count <= 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}

		/// <summary>
		/// The cast throws InvalidCastException if the object lacks IConnectionPointContainer; no
		/// connection point is looked up until the first handler is added.
		/// </summary>
		public __CCallBack_EventProvider(object connectionPointContainer)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)connectionPointContainer;
		}

		/// <summary>
		/// Calls Cleanup, then GC.SuppressFinalize keeps any finalizer from running for this
		/// instance.
		/// </summary>
		public void Dispose()
		{
			Cleanup();
			GC.SuppressFinalize(this);
		}
	}

	/// <summary>
	/// Creating this class with new activates the COM class with this CLSID. Every member is extern
	/// and is dispatched to that COM object.
	/// </summary>
	[Guid("D7CCA753-B795-11D3-BF79-0050DA3393D8")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	public class CActivitiesClass : _CActivities, CActivities, AnsurTypeLib.IActivities
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern int get_Count();

		/// <summary>
		/// lIdx defaults to 0, and both strings are in/out BSTRs, so the COM side may overwrite the
		/// caller's variables.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern AnsurTypeLib.IActivity get_item([In][Optional][DefaultParameterValue(0)] int lIdx, [In][Out][MarshalAs(UnmanagedType.BStr)][Optional] ref string sActivity, [In][Out][Optional][MarshalAs(UnmanagedType.BStr)] ref string sEvent);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern bool get_SelectAll();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_SelectAll([In] bool value);

		/// <summary>
		/// lBefore and lAfter both default to 0 when omitted.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Add([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivity iaNew, [In] int lBefore = 0, [In] int lAfter = 0);

		/// <summary>
		/// Both strings are passed by ref as in/out BSTRs, so the call may change the caller's
		/// values.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern AnsurTypeLib.IActivity AddNew([In][MarshalAs(UnmanagedType.BStr)][Out] ref string sActivity, [In][MarshalAs(UnmanagedType.BStr)][Out] ref string sEvent);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern AnsurTypeLib.IActivities Clone();

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool Contains([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivity iaEvent);

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool Selected([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivity iaEvent);

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Remove([In][Optional][DefaultParameterValue(0)] int lIdx, [In][Out][MarshalAs(UnmanagedType.BStr)][Optional] ref string sActivity, [In][Out][Optional][MarshalAs(UnmanagedType.BStr)] ref string sEvent);

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Load([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern AnsurTypeLib.IXmlElement Save([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner);

		/// <summary>
		/// The custom marshaler turns the IEnumVARIANT returned by the COM object into a managed
		/// IEnumerator, so foreach can walk the collection.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern System.Collections.IEnumerator GetEnumerator();
	}
	/// <summary>
	/// Like the other wrappers, every member is extern and runs on the COM object with this CLSID.
	/// </summary>
	[ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[ComImport]
	[Guid("A7827F6E-871B-11D4-BF79-0001029EEF77")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class CActivityClass : _CActivity, CActivity, AnsurTypeLib.IActivity
	{
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern string get_Activity();

		/// <summary>
		/// The value is passed by ref as an in/out BSTR, so the call may update the caller's
		/// variable; set_ServiceEv works the same way.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_Activity([In][Out][MarshalAs(UnmanagedType.BStr)] ref string value);

		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern string get_ServiceEv();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_ServiceEv([In][Out][MarshalAs(UnmanagedType.BStr)] ref string value);

		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool get_SelectAll();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_SelectAll([In] bool value);

		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern AnsurTypeLib.IActivity Clone();

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool Compare([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IActivity iaCmp);

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Load([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn);

		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern AnsurTypeLib.IXmlElement Save([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner);
	}
	/// <summary>
	/// ComSourceInterfaces names __CCallBack as the event source; the string is a list of names
	/// ended by a double null.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComSourceInterfaces("ansurCore.__CCallBack\0\0")]
	[ComImport]
	[Guid("BE9EF4D0-AC5D-11D3-9A8E-0050DA3393D8")]
	public class CCallBackClass : _CCallBack, CCallBack, __CCallBack_Event, AnsurTypeLib.ICallBack
	{
		/// <summary>
		/// Both the event name and the data array are passed by ref, in and out, so the COM side
		/// may change either one.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void SendEvent([In][MarshalAs(UnmanagedType.BStr)][Out] ref string sEventName, [In][Out] ref object[] vEventData);

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void add_ReceivedEvent(__CCallBack_ReceivedEventEventHandler h);

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void remove_ReceivedEvent(__CCallBack_ReceivedEventEventHandler h);
	}
	/// <summary>
	/// Every string setter here takes its value by ref as an in/out BSTR, so the caller's variable
	/// may be changed.
	/// </summary>
	[Guid("BE9EF4CA-AC5D-11D3-9A8E-0050DA3393D8")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	public class CDataItemClass : _CDataItem, CDataItem, AnsurTypeLib.IDataItem
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[SpecialName]
		public virtual extern string get_Name();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_Name([In][Out][MarshalAs(UnmanagedType.BStr)] ref string value);

		/// <summary>
		/// Order is a 16-bit short, so it holds values from -32768 to 32767.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern short get_Order();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_Order([In] short value);

		[return: MarshalAs(UnmanagedType.BStr)]
		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern string get_Caption();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_Caption([In][Out][MarshalAs(UnmanagedType.BStr)] ref string value);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[SpecialName]
		public virtual extern string get_data();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_data([In][Out][MarshalAs(UnmanagedType.BStr)] ref string value);

		[SpecialName]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool get_Required();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_Required([In] bool value);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern bool get_IsKey();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern void set_IsKey([In] bool value);

		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern AnsurTypeLib.IDataItem Clone();

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Load([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn);

		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern AnsurTypeLib.IXmlElement Save([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner);
	}
	/// <summary>
	/// A COM collection of data items with the same extern binding as the classes above.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	[Guid("BE9EF4C6-AC5D-11D3-9A8E-0050DA3393D8")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class CItemCollectionClass : _CItemCollection, CItemCollection, AnsurTypeLib.IItemCollection
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern int get_Count();

		/// <summary>
		/// Both lIndex and sName are optional; sName is an in/out BSTR the call may overwrite.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		public virtual extern AnsurTypeLib.IDataItem get_item([In][Optional][DefaultParameterValue(0)] int lIndex, [In][Out][MarshalAs(UnmanagedType.BStr)][Optional][DefaultParameterValue("")] ref string sName);

		/// <summary>
		/// idiBefore and idiAfter are optional interface arguments beside the required idiAdd.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Add([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IDataItem idiAdd, [In][Optional][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IDataItem idiBefore, [In][Optional][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IDataItem idiAfter);

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Remove([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IDataItem idiRem);

		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern AnsurTypeLib.IItemCollection Clone();

		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Load([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlElement ixeIn, [In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IProgress iprLog);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern AnsurTypeLib.IXmlElement Save([In][MarshalAs(UnmanagedType.Interface)] AnsurTypeLib.IXmlDocument ixdOwner);

		/// <summary>
		/// hKey crosses as a 32-bit int, and both strings are in/out BSTRs that the call may
		/// change.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void LoadRegDefaults([In][Out][MarshalAs(UnmanagedType.BStr)] ref string sPlugInID, [In] int hKey, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string sRegKey);

		/// <summary>
		/// Same IEnumVARIANT-to-IEnumerator marshaling as in CActivitiesClass, so foreach works
		/// here too.
		/// </summary>
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		public virtual extern System.Collections.IEnumerator GetEnumerator();
	}
}
