using System.Runtime.InteropServices;
using System.Threading;

namespace ansurCore
{
	/// <summary>
	/// The other half of __CCallBack_EventProvider (structs.cs): Cleanup, run by Dispose or at
	/// finalization, detaches every sink still advised and releases the connection point.
	/// </summary>
	internal sealed partial class __CCallBack_EventProvider
	{
		~__CCallBack_EventProvider()
		{
			Cleanup();
		}

		private void Cleanup()
		{
			Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint != null)
				{
					foreach (__CCallBack_SinkHelper obj in m_aEventSinkHelpers)
					{
						m_ConnectionPoint.Unadvise(obj.m_dwCookie);
					}
					Marshal.ReleaseComObject(m_ConnectionPoint);
					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
				}
			}
			finally
			{
				Monitor.Exit(this);
			}
		}
	}
}
