/*
 * Declares managed views of a COM timer library: dispatch interfaces, creatable classes, event
 * delegates, sink helpers and event providers that turn COM connection-point callbacks into .NET
 * events. Adding a handler to a provider's event finds the connection point on first use, through
 * the container given to the constructor. It then advises a new sink helper holding that one
 * delegate and keeps the helper in a list. When COM fires the event through the sink's dispatch
 * method, the helper invokes its delegate if one is set. Removing a handler unadvises the first
 * helper whose delegate equals it; when the last helper goes, the connection point is released so
 * the next add starts over.
 */
#pragma warning disable 1591

using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ccrpTimers6
{
	/// <summary>
	/// Handler for the timer event; receives the Milliseconds value the COM source passes with each
	/// call.
	/// </summary>
	[ComVisible(false)]
	public delegate void __ccrpTimer_TimerEventHandler([In] int Milliseconds);

	/// <summary>
	/// Declaration of COM source interface __ccrpTimer was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("42F1592A-830C-11D2-BBDE-0055003B26DE")]
	public interface __ccrpTimer
	{
		/// <summary>
		/// DispId 1 is the dispatch identifier the COM object uses to fire this event, so the sink
		/// helper's Timer answers to it; PreserveSig keeps the signature as declared rather than
		/// mapping a failed HRESULT to an exception.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
		[PreserveSig]
		void Timer([In] int Milliseconds);
	}

	/// <summary>
	/// The sink helper provides a typesafe mechanism the COM event handling mechanism
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class __ccrpTimer_SinkHelper : __ccrpTimer
	{
		/// <summary>
		/// The one handler this helper forwards to; the provider sets it right after Advise, and
		/// until then the null check in Timer makes a call do nothing.
		/// </summary>
		public __ccrpTimer_TimerEventHandler m_TimerDelegate;

		/// <summary>
		/// Cookie returned by Advise; the provider needs it to Unadvise exactly this sink and no
		/// other.
		/// </summary>
		public int m_dwCookie;

		#region Event __ccrpTimer Members

		/// <summary>
		/// Invoked by COM through the __ccrpTimer dispatch interface and forwards the milliseconds
		/// value unchanged to the stored delegate.
		/// </summary>
		public  void Timer(int a)
		{
			if (m_TimerDelegate!=null)
			{
				m_TimerDelegate(a);
			}
		}

		#endregion

		/// <summary>
		/// Internal, so only code in this assembly such as the event provider creates sinks; fields
		/// start empty until the provider fills them.
		/// </summary>
		internal __ccrpTimer_SinkHelper()
		{
			m_dwCookie = 0;
			m_TimerDelegate = null;
		}
	}

	/// <summary>
	/// Wrapper class for handling callbacks from COM connectionpoints
	/// </summary>
	internal sealed partial class __ccrpTimer_EventProvider : __ccrpTimer_Event, IDisposable
	{
		/// <summary>
		/// Container given to the constructor; it is only queried in Init, to obtain the connection
		/// point.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// One sink helper per added handler, in add order; null before the first add and again
		/// after the last handler is removed.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// Null means not connected; the add accessor calls Init whenever it finds it null.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;


		/// <summary>
		/// Asks the container for the connection point identified by the GUID built from the byte
		/// array, then starts an empty helper list; it runs on the first add and again after every
		/// full teardown.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            Guid g = new Guid(new Byte[] {0x2A, 0x59, 0xF1, 0x42, 0x0C, 0x83, 0xD2, 0x11, 0xBB, 0xDE, 0x00,
                        0x55, 0x00, 0x3B, 0x26, 0xDE});
			// FindConnectionPoint takes the GUID by reference because the COM method receives it
			// by reference.
			m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
            m_ConnectionPoint = pCP;
            m_aEventSinkHelpers = new ArrayList();
		}

		public event __ccrpTimer_TimerEventHandler Timer
		{
			add
			{
				// Locking on the provider keeps Init, Advise and list changes from interleaving
				// between concurrent add and remove calls.
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					__ccrpTimer_SinkHelper helper = new __ccrpTimer_SinkHelper();
					int cookie = 0;
					// Registers the helper as a sink and receives its cookie; if Advise throws,
					// the helper is never added to the list.
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_TimerDelegate = value;
					// The list keeps the helper reachable and lets remove find it again by its
					// delegate.
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove
			{
				lock (this)
				{
					// A null list means nothing is advised, so removing then does nothing, as does
					// removing a handler that was never added.
					if (m_aEventSinkHelpers != null)
					{
						int index = 0;
						// Count is captured before removal; the teardown check below relies on
						// this earlier value.
						int size = m_aEventSinkHelpers.Count;

						while (index < size)
						{
							__ccrpTimer_SinkHelper helper = (__ccrpTimer_SinkHelper) m_aEventSinkHelpers[index];
							// Delegate equality compares target and method, and only the first
							// match is removed, so a handler added twice needs two removes.
							if ((helper.m_TimerDelegate != null) && (helper.m_TimerDelegate.Equals(value)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								// Unadvise with the stored cookie stops COM from calling this
								// helper.
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);

								// size counts entries before RemoveAt, so it is 1 exactly when the
								// list just became empty: one handler added, size 1, count now 0,
								// so the connection point is released.
								if (size <= 1)
								{
									// Releases the runtime wrapper of the connection point; the
									// nulls that follow make the next add run Init again.
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}

								// Stops after the first match, which also keeps index from running
								// past the shortened list.
								break;
							}
							index++;
						}
					}

				}
			}
		}

		/// <summary>
		/// The cast performs an interface query on the COM object and throws InvalidCastException
		/// if it is not a connection point container.
		/// </summary>
		public __ccrpTimer_EventProvider(object pConnectionPointContainer)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pConnectionPointContainer;
		}


 		/// <summary>
 		/// Only suppresses finalization; sinks are unadvised by the remove accessors, which release
 		/// the connection point when the last handler goes.
 		/// </summary>
 		public void Dispose()
		{
			GC.SuppressFinalize(this);
		}
 
	}

	/// <summary>
	/// Declaration of COM source interface _ICcrpTimerNotify was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("42F15923-830C-11D2-BBDE-0055003B26DE")]
	public interface _ICcrpTimerNotify
	{
		/// <summary>
		/// The coclasses implementing this interface repeat this DispId so calls through either
		/// view reach the same member.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Timer([In] int Milliseconds);
	}

	/// <summary>
	/// Parameterless handler for the countdown's Timer event.
	/// </summary>
	[ComVisible(false)]
	public delegate void __ccrpCountdown_TimerEventHandler();

	/// <summary>
	/// Declaration of COM source interface _ICcrpCountdownNotify was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("42F1592D-830C-11D2-BBDE-0055003B26DE")]
	public interface _ICcrpCountdownNotify
	{
		/// <summary>
		/// Tick and Timer have consecutive DispIds, and ICcrpCountdownNotifyClass declares the same
		/// pair.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Tick([In] int TimeRemaining);

		[DispId(1610809345)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Timer();
	}

	/// <summary>
	/// Declaration of COM source interface _ICcrpTimerNotifyEx was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("42F15925-830C-11D2-BBDE-0055003B26DE")]
	public interface _ICcrpTimerNotifyEx
	{
		/// <summary>
		/// Besides the milliseconds value, passes the firing timer as an interface pointer so one
		/// receiver can serve several timers.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Timer([In] int Milliseconds, [In] [MarshalAs(UnmanagedType.Interface)] ccrpTimer Tmr);
	}

	/// <summary>
	/// Handler for the countdown's Tick event; receives the TimeRemaining value from the COM
	/// source.
	/// </summary>
	[ComVisible(false)]
	public delegate void __ccrpCountdown_TickEventHandler([In] int TimeRemaining);

	/// <summary>
	/// Declaration of COM source interface __ccrpCountdown was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
	[Guid("42F15933-830C-11D2-BBDE-0055003B26DE")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface __ccrpCountdown
	{
		/// <summary>
		/// DispIds 1 and 2 are what the COM object uses to fire Tick and Timer through this
		/// dispatch interface.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void Tick([In] int TimeRemaining);

		[DispId(2)]
		[TypeLibFunc(TypeLibFuncFlags.FUiDefault)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[PreserveSig]
		void Timer();
	}

	/// <summary>
	/// The sink helper provides a typesafe mechanism the COM event handling mechanism
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class __ccrpCountdown_SinkHelper : __ccrpCountdown
	{
		/// <summary>
		/// Each helper a provider creates gets exactly one of these two delegates set; the other
		/// stays null, so that helper ignores the other event.
		/// </summary>
		public __ccrpCountdown_TickEventHandler m_TickDelegate;
		public __ccrpCountdown_TimerEventHandler m_TimerDelegate;

		public int m_dwCookie;

		#region Event __ccrpCountdown Members

		/// <summary>
		/// Forwards TimeRemaining to the Tick delegate when this helper was advised for Tick.
		/// </summary>
		public  void Tick(int a)
		{
			if (m_TickDelegate!=null)
			{
				m_TickDelegate(a);
			}
		}

		/// <summary>
		/// Fires the Timer delegate when this helper was advised for Timer; Timer-only helpers drop
		/// Tick calls and vice versa.
		/// </summary>
		public void Timer()
		{
			if (m_TimerDelegate!=null)
			{
				m_TimerDelegate();
			}
		}
		#endregion


		/// <summary>
		/// All fields start empty; the provider fills the cookie and one of the two delegates.
		/// </summary>
		internal __ccrpCountdown_SinkHelper()
		{
			m_dwCookie = 0;
			m_TickDelegate = null;
			m_TimerDelegate = null;
		}
	}

	/// <summary>
	/// Wrapper class for handling callbacks from COM connectionpoints
	/// </summary>
	internal sealed partial class __ccrpCountdown_EventProvider : __ccrpCountdown_Event, IDisposable
	{
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// A single list holds the helpers of both Tick and Timer.
		/// </summary>
		private ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;


		/// <summary>
		/// Same lazy setup as the timer provider, with the GUID for the countdown source interface;
		/// it runs on the first add to either event.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            Guid g = new Guid(new Byte[] { 0x33, 0x59, 0xF1, 0x42, 0x0C, 0x83, 0xD2, 0x11, 0xBB, 0xDE, 0x00,
                        0x55, 0x00, 0x3B, 0x26, 0xDE});
			m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
            m_ConnectionPoint = pCP;
            m_aEventSinkHelpers = new ArrayList();
		}

		/// <summary>
		/// Each added Tick handler gets its own sink and its own Advise, even when Timer handlers
		/// already use the same connection point.
		/// </summary>
		public event __ccrpCountdown_TickEventHandler Tick
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					__ccrpCountdown_SinkHelper helper = new __ccrpCountdown_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_TickDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int index = 0;
						int size = m_aEventSinkHelpers.Count;

						while (index < size)
						{
							__ccrpCountdown_SinkHelper helper = (__ccrpCountdown_SinkHelper) m_aEventSinkHelpers[index];
							// Helpers added for Timer have a null Tick delegate and are skipped
							// here.
							if ((helper.m_TickDelegate != null) && (helper.m_TickDelegate.Equals(value)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);

								// size counts the shared list, so with one Tick and one Timer
								// handler, removing the Tick one sees size 2 and leaves the
								// connection point open for Timer.
								if (size <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}

								break;
							}
							index++;
						}
					}

				}
			}
		}

		/// <summary>
		/// Same add and remove pattern as Tick, but the helper carries only the Timer delegate.
		/// </summary>
		public event __ccrpCountdown_TimerEventHandler Timer
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null)
						Init();

					__ccrpCountdown_SinkHelper helper = new __ccrpCountdown_SinkHelper();
					int cookie = 0;
					m_ConnectionPoint.Advise(helper, out cookie);
					helper.m_dwCookie = cookie;
					helper.m_TimerDelegate = value;
					m_aEventSinkHelpers.Add(helper);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers != null)
					{
						int index = 0;
						int size = m_aEventSinkHelpers.Count;

						while (index < size)
						{
							__ccrpCountdown_SinkHelper helper = (__ccrpCountdown_SinkHelper) m_aEventSinkHelpers[index];
							// Only helpers added for Timer can match; Tick helpers are skipped.
							if ((helper.m_TimerDelegate != null) && (helper.m_TimerDelegate.Equals(value)))
							{
								m_aEventSinkHelpers.RemoveAt(index);
								m_ConnectionPoint.Unadvise(helper.m_dwCookie);

								if (size <= 1)
								{
									Marshal.ReleaseComObject(m_ConnectionPoint);
									m_ConnectionPoint = null;
									m_aEventSinkHelpers = null;
								}

								break;
							}
							index++;
						}
					}

				}
			}
		}

		/// <summary>
		/// Same cast rule as the timer provider: the object must answer the connection point
		/// container query.
		/// </summary>
		public __ccrpCountdown_EventProvider(object pConnectionPointContainer)
		{
			this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pConnectionPointContainer;
		}


 		/// <summary>
 		/// As with the timer provider, disconnection happens in the remove accessors, not here.
 		/// </summary>
 		public void Dispose()
		{
			GC.SuppressFinalize(this);
		}
 
	}

	/// <summary>
	/// Declaration of dual interface _ccrpStopWatch was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("42F15921-830C-11D2-BBDE-0055003B26DE")]
	public interface _ccrpStopWatch
	{
		/// <summary>
		/// About and Reset are called through the dual interface using these DispIds.
		/// </summary>
		[DispId(1610809349)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void About();

		[DispId(1610809350)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Reset();
	}

	/// <summary>
	/// Coclass ccrpStopWatch
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("42F15922-830C-11D2-BBDE-0055003B26DE")]
	public class ccrpStopWatchClass : _ccrpStopWatch, ccrpStopWatch
	{
		#region ccrpStopWatch Members

		/// <summary>
		/// extern with InternalCall has no managed body; the runtime routes the call to the COM
		/// object.
		/// </summary>
		[DispId(1610809349)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void About();

		[DispId(1610809350)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Reset();

		#endregion
	}

	/// <summary>
	/// Declaration of dual interface _ccrpTimer was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("42F15927-830C-11D2-BBDE-0055003B26DE")]
	[DefaultMember("Interval")]
	public interface _ccrpTimer
	{
		/// <summary>
		/// DefaultMember marks Interval as default, yet this interface declares only About.
		/// </summary>
		[DispId(1610809352)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void About();
	}

	/// <summary>
	/// Coclass ccrpTimer
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("ccrpTimers6.__ccrpTimer\0\0")]
	[DefaultMember("Interval")]
	[Guid("42F15928-830C-11D2-BBDE-0055003B26DE")]
	public class ccrpTimerClass : _ccrpTimer, ccrpTimer, __ccrpTimer_Event
	{
		#region ccrpTimer Members

		/// <summary>
		/// ComSourceInterfaces names __ccrpTimer as the event source; its events arrive through the
		/// dispatch interface that __ccrpTimer_SinkHelper implements.
		/// </summary>
		[DispId(1610809352)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void About();

		/// <summary>
		/// Interval is the default member, matching the DefaultMember attribute on this class.
		/// </summary>
		public virtual extern int Interval { get; set; }
		public virtual extern bool Enabled { get; set; }
		public virtual extern Stats Stats { get; }
		/// <summary>
		/// Handlers get the milliseconds value defined by __ccrpTimer_TimerEventHandler.
		/// </summary>
		public virtual extern event __ccrpTimer_TimerEventHandler Timer;

        #endregion
	}

	/// <summary>
	/// Declaration of dual interface _ccrpCountdown was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("42F15931-830C-11D2-BBDE-0055003B26DE")]
	[DefaultMember("Interval")]
	public interface _ccrpCountdown
	{
		/// <summary>
		/// About on the countdown uses its own DispId, distinct from the one on the timer's About.
		/// </summary>
		[DispId(1610809353)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void About();
	}

	/// <summary>
	/// Coclass ccrpCountdown
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("ccrpTimers6.__ccrpCountdown\0\0")]
	[DefaultMember("Interval")]
	[Guid("42F15932-830C-11D2-BBDE-0055003B26DE")]
	public class ccrpCountdownClass : _ccrpCountdown, ccrpCountdown, __ccrpCountdown_Event, _ICcrpTimerNotify
	{
		#region ccrpCountdown Members

		/// <summary>
		/// Forwarded to the COM object like the other extern members.
		/// </summary>
		[DispId(1610809353)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void About();

		#endregion

		#region _ICcrpTimerNotify Members

		/// <summary>
		/// Implements _ICcrpTimerNotify with no DispId attribute here, unlike the interface
		/// declaration.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Timer([In] int Milliseconds);

		#endregion

	}

	/// <summary>
	/// Coclass ICcrpTimerNotifyClass
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("42F15924-830C-11D2-BBDE-0055003B26DE")]
	public class ICcrpTimerNotifyClass : _ICcrpTimerNotify, ICcrpTimerNotify
	{
		/// <summary>
		/// Same DispId as _ICcrpTimerNotify.Timer.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Timer([In] int Milliseconds);
	}

	/// <summary>
	/// Coclass ICcrpTimerNotifyExClass
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("42F15926-830C-11D2-BBDE-0055003B26DE")]
	public class ICcrpTimerNotifyExClass : _ICcrpTimerNotifyEx, ICcrpTimerNotifyEx
	{
		#region ICcrpTimerNotifyEx Members

		/// <summary>
		/// The Tmr argument is marshaled as an interface pointer to the firing ccrpTimer.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Timer([In] int Milliseconds, [In] [MarshalAs(UnmanagedType.Interface)] ccrpTimer Tmr);

		#endregion
	}

	/// <summary>
	/// Coclass ICcrpCountdownNotifyClass
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("42F1592E-830C-11D2-BBDE-0055003B26DE")]
	public class ICcrpCountdownNotifyClass : _ICcrpCountdownNotify, ICcrpCountdownNotify
	{
		/// <summary>
		/// Same DispId pair as the _ICcrpCountdownNotify declarations.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Tick([In] int TimeRemaining);

		[DispId(1610809345)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Timer();
	}

	/// <summary>
	/// Coclass ICcrpCountdownNotifyExClass
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("42F15930-830C-11D2-BBDE-0055003B26DE")]
	public class ICcrpCountdownNotifyExClass : _ICcrpCountdownNotifyEx, ICcrpCountdownNotifyEx
	{
		#region ICcrpCountdownNotifyEx Members

		/// <summary>
		/// The Ex variant adds the firing countdown, marshaled as an interface, to each Tick.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Tick([In] int TimeRemaining, 
            [In][MarshalAs(UnmanagedType.Interface)] ccrpCountdown Tmr);

		/// <summary>
		/// Timer receives only the countdown object, with no time value.
		/// </summary>
		[DispId(1610809345)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Timer([In] [MarshalAs(UnmanagedType.Interface)] ccrpCountdown Tmr);

		#endregion
	}

	/// <summary>
	/// Declaration of COM source interface _ICcrpCountdownNotifyEx was imported
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("42F1592F-830C-11D2-BBDE-0055003B26DE")]
	public interface _ICcrpCountdownNotifyEx
	{
		/// <summary>
		/// Tick carries both the remaining time and the countdown that raised it.
		/// </summary>
		[DispId(1610809344)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Tick([In] int TimeRemaining, [In] [MarshalAs(UnmanagedType.Interface)] ccrpCountdown Tmr);

		/// <summary>
		/// Marshaled as an interface pointer like Tick's Tmr argument.
		/// </summary>
		[DispId(1610809345)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Timer([In] [MarshalAs(UnmanagedType.Interface)] ccrpCountdown Tmr);
	}

	/// <summary>
	/// Declaration of the enum TimerEventTypes was imported
	/// </summary>
	[Guid("42F15929-830C-11D2-BBDE-0055003B26DE")]
public enum TimerEventTypes : int
{
		/// <summary>
		/// Backed by int, so the COM side sees 0 for TimerOneShot and 1 for TimerPeriodic.
		/// </summary>
		TimerOneShot = 0,
		TimerPeriodic = 1,
	}
}

#pragma warning restore 1591
