/*
 * Bridges COM connection-point events from two event sources to .NET delegates. Each provider
 * wraps the source object as an IConnectionPointContainer and looks up the connection point on the
 * first add. Each add then creates a sink helper, advises it, and stores the returned cookie and
 * the handler in a shared list. Each remove finds the first helper with an equal delegate and
 * unadvises it by its cookie. Removing the last helper releases the connection point, so the next
 * add runs Init again. Add and remove lock the provider instance, so calls on one provider run one
 * at a time.
 */
using AnsurTypeLib;
using MSComctlLib;
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Collections;
using System.Threading;
using IConnectionPoint = System.Runtime.InteropServices.ComTypes.IConnectionPoint;
using IConnectionPointContainer = System.Runtime.InteropServices.ComTypes.IConnectionPointContainer;
using IEnumConnectionPoints = System.Runtime.InteropServices.ComTypes.IEnumConnectionPoints;
using IEnumConnections = System.Runtime.InteropServices.ComTypes.IEnumConnections;
namespace ansurView
{
  using System;
  using System.Runtime.InteropServices;

  /// <summary>
  /// ClassInterfaceType.None exposes no generated class interface, so COM reaches this sink only
  /// through __XTestGuideSettings.
  /// </summary>
  [ClassInterface(ClassInterfaceType.None)]
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  public sealed class __XTestGuideSettings_SinkHelper : __XTestGuideSettings
  {
    /// <summary>
    /// Null until add_Change sets it after Advise returns.
    /// </summary>
    public __XTestGuideSettings_ChangeEventHandler m_ChangeDelegate;

    /// <summary>
    /// Cookie from Advise; remove_Change passes it to Unadvise to detach exactly this sink.
    /// </summary>
    public int m_dwCookie;

    /// <summary>
    /// Raised by the event source; with no delegate set, the call does nothing.
    /// </summary>
    public void Change()
    {
      if (m_ChangeDelegate != null)
      {
        m_ChangeDelegate();
        return;
      }
    }

    internal __XTestGuideSettings_SinkHelper()
    {
      m_dwCookie = 0;
      m_ChangeDelegate = null;
    }
  }

  internal sealed partial class __XTestGuideSettings_EventProvider : __XTestGuideSettings_Event, IDisposable
  {
    IConnectionPointContainer m_ConnectionPointContainer;

    /// <summary>
    /// One helper per added handler, in add order; null before the first add and after the last
    /// removal.
    /// </summary>
    private ArrayList m_aEventSinkHelpers;

    /// <summary>
    /// Null also signals that Init must run before the next Advise.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint;

    private void Init()
    {
      IConnectionPoint tmp = null;
      // Identifies the outgoing event interface; it must match the one the source advertises.
      Guid uuid = new Guid(new byte[]
      {
        254,
        29,
        218,
        138,
        163,
        169,
        212,
        17,
        191,
        122,
        0,
        1,
        2,
        158,
        239,
        119
      });
      m_ConnectionPointContainer.FindConnectionPoint(ref uuid, out tmp);
      m_ConnectionPoint = tmp;
      // A fresh list is made on every Init, so each reconnect starts empty.
      m_aEventSinkHelpers = new ArrayList();
    }

    public void add_Change(__XTestGuideSettings_ChangeEventHandler handler)
    {
      // Same lock as remove_Change, so the list and the connection point change together.
      Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
        {
          Init();
        }
        __XTestGuideSettings_SinkHelper sinkHelper = new __XTestGuideSettings_SinkHelper();
        int cookie = 0;
        // Advise runs before the helper is stored, so if it throws, nothing is added to the list.
        // An event raised before the delegate is set hits the null check in Change.
        m_ConnectionPoint.Advise(sinkHelper, out cookie);
        sinkHelper.m_dwCookie = cookie;
        sinkHelper.m_ChangeDelegate = handler;
        m_aEventSinkHelpers.Add(sinkHelper);
      }
      finally
      {
        Monitor.Exit(this);
      }
    }

    public void remove_Change(__XTestGuideSettings_ChangeEventHandler handler)
    {
      Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          // Taken before RemoveAt, so count <= 1 means this helper was the only one left.
          int count = m_aEventSinkHelpers.Count;
          for (int i = 0; i < count; i++)
          {
            __XTestGuideSettings_SinkHelper sinkHelper = (__XTestGuideSettings_SinkHelper)m_aEventSinkHelpers[i];
            // Delegate Equals matches the same method on the same target. Only the first match is
            // removed, so a handler added twice needs two removals.
            if (sinkHelper.m_ChangeDelegate != null && sinkHelper.m_ChangeDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
              if (count <= 1)
              {
                // Example: with two helpers, the first removal sees count 2 and keeps the point.
                // The second sees count 1, releases it and nulls both fields.
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
                break;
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

    public __XTestGuideSettings_EventProvider(object pCPC)
    {
      // The cast fails with InvalidCastException if the object lacks IConnectionPointContainer.
      m_ConnectionPointContainer = (IConnectionPointContainer)pCPC;
    }

    public void Dispose()
    {
      // Only suppresses finalization; connections are undone solely through the remove methods.
      GC.SuppressFinalize(this);
    }
  }

  internal sealed partial class __XStatusBar_EventProvider : __XStatusBar_Event, IDisposable
  {
    IConnectionPointContainer m_ConnectionPointContainer;

    private ArrayList m_aEventSinkHelpers;

    private IConnectionPoint m_ConnectionPoint;

    private void Init()
    {
      IConnectionPoint tmp = null;
      // Identifies the status bar's event interface, shared by Click and LngSelect.
      Guid uuid = new Guid(new byte[]
      {
        155,
        73,
        239,
        23,
        126,
        100,
        212,
        17,
        191,
        121,
        0,
        80,
        218,
        51,
        147,
        216
      });
      m_ConnectionPointContainer.FindConnectionPoint(ref uuid, out tmp);
      m_ConnectionPoint = tmp;
      m_aEventSinkHelpers = new ArrayList();
    }

    /// <summary>
    /// Click and LngSelect share one connection point and list. Each add advises its own helper
    /// with only that event's delegate set.
    /// </summary>
    public void add_Click(__XStatusBar_ClickEventHandler handler)
    {
      Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
        {
          Init();
        }
        __XStatusBar_SinkHelper sinkHelper = new __XStatusBar_SinkHelper();
        int cookie = 0;
        m_ConnectionPoint.Advise(sinkHelper, out cookie);
        sinkHelper.m_dwCookie = cookie;
        sinkHelper.m_ClickDelegate = handler;
        m_aEventSinkHelpers.Add(sinkHelper);
      }
      finally
      {
        Monitor.Exit(this);
      }
    }

    public void remove_Click(__XStatusBar_ClickEventHandler handler)
    {
      Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int count = m_aEventSinkHelpers.Count;
          for (int i = 0; i < count; i++)
          {
            __XStatusBar_SinkHelper sinkHelper = (__XStatusBar_SinkHelper)m_aEventSinkHelpers[i];
            // Matches only m_ClickDelegate, so LngSelect helpers are passed over.
            if (sinkHelper.m_ClickDelegate != null && sinkHelper.m_ClickDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
              // count includes helpers of both events. Example: with one Click and one LngSelect
              // helper, removing Click sees 2 and keeps the point. Removing LngSelect afterwards
              // sees 1 and releases it.
              if (count <= 1)
              {
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
                break;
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

    public void add_LngSelect(__XStatusBar_LngSelectEventHandler handler)
    {
      Monitor.Enter(this);
      try
      {
        if (m_ConnectionPoint == null)
        {
          Init();
        }
        __XStatusBar_SinkHelper sinkHelper = new __XStatusBar_SinkHelper();
        int cookie = 0;
        m_ConnectionPoint.Advise(sinkHelper, out cookie);
        sinkHelper.m_dwCookie = cookie;
        sinkHelper.m_LngSelectDelegate = handler;
        m_aEventSinkHelpers.Add(sinkHelper);
      }
      finally
      {
        Monitor.Exit(this);
      }
    }

    public void remove_LngSelect(__XStatusBar_LngSelectEventHandler handler)
    {
      Monitor.Enter(this);
      try
      {
        if (m_aEventSinkHelpers != null)
        {
          int count = m_aEventSinkHelpers.Count;
          for (int i = 0; i < count; i++)
          {
            __XStatusBar_SinkHelper sinkHelper = (__XStatusBar_SinkHelper)m_aEventSinkHelpers[i];
            // Matches only m_LngSelectDelegate, so Click helpers are passed over.
            if (sinkHelper.m_LngSelectDelegate != null && sinkHelper.m_LngSelectDelegate.Equals(handler))
            {
              m_aEventSinkHelpers.RemoveAt(i);
              m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
              if (count <= 1)
              {
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
                break;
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

    public __XStatusBar_EventProvider(object pCPC)
    {
      // The cast fails here, not at the first add, when the object has no connection points.
      m_ConnectionPointContainer = (IConnectionPointContainer)pCPC;
    }

    public void Dispose()
    {
      GC.SuppressFinalize(this);
    }
  }
}
