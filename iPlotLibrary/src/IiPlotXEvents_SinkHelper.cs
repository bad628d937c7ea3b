/*
 * Implements the IiPlotXEvents interface by passing each of its event methods on to a matching
 * public delegate field, one field per event. Code that holds the helper assigns the fields it
 * cares about. When an interface method is called, it checks its own field and, if that holds a
 * delegate, invokes it with the same arguments. Ref parameters are passed through, so a handler's
 * writes reach the caller, and a field left null makes that call do nothing. The class also
 * carries an integer cookie that it only initializes, and only code inside this assembly can
 * create an instance.
 */
using System.Resources;
using System.Runtime.InteropServices;

namespace iPlotLibrary
{
	/// <summary>
	/// FHidden marks the type as hidden in a type library. ClassInterfaceType.None means no class
	/// interface is exposed to COM, so COM callers reach this object only through the IiPlotXEvents
	/// interface it implements.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
	public sealed class IiPlotXEvents_SinkHelper : IiPlotXEvents
	{
		/// <summary>
		/// Each event has exactly one public, writable delegate field, so holders of the helper
		/// attach or detach a handler by assigning the field. Combining delegates with + makes
		/// several handlers run in order for one event, and the last handler's writes to ref
		/// parameters are what the caller finally sees.
		/// </summary>
		public IiPlotXEvents_OnBeforeZoomBoxEventHandler m_OnBeforeZoomBoxDelegate;

		public IiPlotXEvents_OnAnnotationCoordinatesChangeEventHandler m_OnAnnotationCoordinatesChangeDelegate;

		public IiPlotXEvents_OnKeyPressEventHandler m_OnKeyPressDelegate;

		public IiPlotXEvents_OnKeyDownEventHandler m_OnKeyDownDelegate;

		public IiPlotXEvents_OnKeyUpEventHandler m_OnKeyUpDelegate;

		public IiPlotXEvents_OnAnnotationCoordinatesChangeFinishedEventHandler m_OnAnnotationCoordinatesChangeFinishedDelegate;

		public IiPlotXEvents_OnGotFocusAnnotationEventHandler m_OnGotFocusAnnotationDelegate;

		public IiPlotXEvents_OnLostFocusAnnotationEventHandler m_OnLostFocusAnnotationDelegate;

		public IiPlotXEvents_OnPopupMenuChannelEventHandler m_OnPopupMenuChannelDelegate;

		public IiPlotXEvents_OnPopupMenuXAxisEventHandler m_OnPopupMenuXAxisDelegate;

		public IiPlotXEvents_OnPopupMenuYAxisEventHandler m_OnPopupMenuYAxisDelegate;

		public IiPlotXEvents_OnPopupMenuDataCursorEventHandler m_OnPopupMenuDataCursorDelegate;

		public IiPlotXEvents_OnPopupMenuDataViewEventHandler m_OnPopupMenuDataViewDelegate;

		public IiPlotXEvents_OnPopupMenuLegendEventHandler m_OnPopupMenuLegendDelegate;

		public IiPlotXEvents_OnPopupMenuAnnotationEventHandler m_OnPopupMenuAnnotationDelegate;

		public IiPlotXEvents_OnPopupMenuLimitEventHandler m_OnPopupMenuLimitDelegate;

		public IiPlotXEvents_OnClickEventHandler m_OnClickDelegate;

		public IiPlotXEvents_OnDblClickEventHandler m_OnDblClickDelegate;

		public IiPlotXEvents_OnMouseDownEventHandler m_OnMouseDownDelegate;

		public IiPlotXEvents_OnMouseMoveEventHandler m_OnMouseMoveDelegate;

		public IiPlotXEvents_OnMouseUpEventHandler m_OnMouseUpDelegate;

		public IiPlotXEvents_OnDataCursorChangeEventHandler m_OnDataCursorChangeDelegate;

		public IiPlotXEvents_OnXAxisSpanChangeEventHandler m_OnXAxisSpanChangeDelegate;

		public IiPlotXEvents_OnXAxisMinChangeEventHandler m_OnXAxisMinChangeDelegate;

		public IiPlotXEvents_OnYAxisSpanChangeEventHandler m_OnYAxisSpanChangeDelegate;

		public IiPlotXEvents_OnYAxisMinChangeEventHandler m_OnYAxisMinChangeDelegate;

		public IiPlotXEvents_OnXAxisCustomizeLabelEventHandler m_OnXAxisCustomizeLabelDelegate;

		public IiPlotXEvents_OnYAxisCustomizeLabelEventHandler m_OnYAxisCustomizeLabelDelegate;

		public IiPlotXEvents_OnBeforePrintEventHandler m_OnBeforePrintDelegate;

		public IiPlotXEvents_OnAfterPrintEventHandler m_OnAfterPrintDelegate;

		public IiPlotXEvents_OnClickDataPointEventHandler m_OnClickDataPointDelegate;

		public IiPlotXEvents_OnClickAnnotationEventHandler m_OnClickAnnotationDelegate;

		public IiPlotXEvents_OnGotFocusChannelEventHandler m_OnGotFocusChannelDelegate;

		public IiPlotXEvents_OnGotFocusXAxisEventHandler m_OnGotFocusXAxisDelegate;

		public IiPlotXEvents_OnGotFocusYAxisEventHandler m_OnGotFocusYAxisDelegate;

		public IiPlotXEvents_OnGotFocusDataCursorEventHandler m_OnGotFocusDataCursorDelegate;

		public IiPlotXEvents_OnGotFocusDataViewEventHandler m_OnGotFocusDataViewDelegate;

		public IiPlotXEvents_OnGotFocusLegendEventHandler m_OnGotFocusLegendDelegate;

		public IiPlotXEvents_OnLostFocusChannelEventHandler m_OnLostFocusChannelDelegate;

		public IiPlotXEvents_OnLostFocusXAxisEventHandler m_OnLostFocusXAxisDelegate;

		public IiPlotXEvents_OnLostFocusYAxisEventHandler m_OnLostFocusYAxisDelegate;

		public IiPlotXEvents_OnLostFocusDataCursorEventHandler m_OnLostFocusDataCursorDelegate;

		public IiPlotXEvents_OnLostFocusDataViewEventHandler m_OnLostFocusDataViewDelegate;

		public IiPlotXEvents_OnLostFocusLegendEventHandler m_OnLostFocusLegendDelegate;

		public IiPlotXEvents_OnLimitLine1PositionChangeEventHandler m_OnLimitLine1PositionChangeDelegate;

		public IiPlotXEvents_OnLimitLine2PositionChangeEventHandler m_OnLimitLine2PositionChangeDelegate;

		public IiPlotXEvents_OnBeforeLoadPropertiesEventHandler m_OnBeforeLoadPropertiesDelegate;

		public IiPlotXEvents_OnAfterLoadPropertiesEventHandler m_OnAfterLoadPropertiesDelegate;

		/// <summary>
		/// The constructor sets this to zero, and nothing in this class reads or changes it
		/// afterward, so any other value comes from code outside the class.
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// All five parameters are ref, so the handler can change any of them, including the bool
		/// e. The caller sees the new values when the call returns; with no handler, they come back
		/// exactly as they went in.
		/// </summary>
		public void OnBeforeZoomBox(ref int a, ref int b, ref int c, ref int d, ref bool e)
		{
			// The null test is the only guard in each forwarding method. A set field is invoked
			// directly, and any exception the handler throws is not caught here and passes to
			// whoever called OnBeforeZoomBox.
			if (m_OnBeforeZoomBoxDelegate != null)
			{
				m_OnBeforeZoomBoxDelegate(ref a, ref b, ref c, ref d, ref e);
				return;
			}
		}

		/// <summary>
		/// The single int is passed by value, so nothing flows back to the caller from this event.
		/// </summary>
		public void OnAnnotationCoordinatesChange(int a)
		{
			if (m_OnAnnotationCoordinatesChangeDelegate != null)
			{
				m_OnAnnotationCoordinatesChangeDelegate(a);
				return;
			}
		}

		/// <summary>
		/// The handler may overwrite the short a, and the caller gets that value back. If several
		/// handlers are combined, each one sees the value left by the handler before it.
		/// </summary>
		public void OnKeyPress(ref short a)
		{
			if (m_OnKeyPressDelegate != null)
			{
				m_OnKeyPressDelegate(ref a);
				return;
			}
		}

		/// <summary>
		/// Only a is passed by reference; b is a copy, so changes a handler makes to b never reach
		/// the caller. OnKeyUp below follows the same rule with its own field.
		/// </summary>
		public void OnKeyDown(ref short a, short b)
		{
			if (m_OnKeyDownDelegate != null)
			{
				m_OnKeyDownDelegate(ref a, b);
				return;
			}
		}

		public void OnKeyUp(ref short a, short b)
		{
			if (m_OnKeyUpDelegate != null)
			{
				m_OnKeyUpDelegate(ref a, b);
				return;
			}
		}

		/// <summary>
		/// This has the same int-only shape as OnAnnotationCoordinatesChange but a separate field,
		/// so a handler on one never runs for the other.
		/// </summary>
		public void OnAnnotationCoordinatesChangeFinished(int a)
		{
			if (m_OnAnnotationCoordinatesChangeFinishedDelegate != null)
			{
				m_OnAnnotationCoordinatesChangeFinishedDelegate(a);
				return;
			}
		}

		public void OnGotFocusAnnotation(int a)
		{
			if (m_OnGotFocusAnnotationDelegate != null)
			{
				m_OnGotFocusAnnotationDelegate(a);
				return;
			}
		}

		public void OnLostFocusAnnotation(int a)
		{
			if (m_OnLostFocusAnnotationDelegate != null)
			{
				m_OnLostFocusAnnotationDelegate(a);
				return;
			}
		}

		/// <summary>
		/// The bool b is the only value a handler can send back; a, c and d are copies. The same
		/// signature and forwarding repeat for the X axis, Y axis, data cursor, data view, legend,
		/// annotation and limit variants below. Each has its own field, so assigning one does not
		/// affect the others.
		/// </summary>
		public void OnPopupMenuChannel(int a, ref bool b, int c, int d)
		{
			if (m_OnPopupMenuChannelDelegate != null)
			{
				m_OnPopupMenuChannelDelegate(a, ref b, c, d);
				return;
			}
		}

		public void OnPopupMenuXAxis(int a, ref bool b, int c, int d)
		{
			if (m_OnPopupMenuXAxisDelegate != null)
			{
				m_OnPopupMenuXAxisDelegate(a, ref b, c, d);
				return;
			}
		}

		public void OnPopupMenuYAxis(int a, ref bool b, int c, int d)
		{
			if (m_OnPopupMenuYAxisDelegate != null)
			{
				m_OnPopupMenuYAxisDelegate(a, ref b, c, d);
				return;
			}
		}

		public void OnPopupMenuDataCursor(int a, ref bool b, int c, int d)
		{
			if (m_OnPopupMenuDataCursorDelegate != null)
			{
				m_OnPopupMenuDataCursorDelegate(a, ref b, c, d);
				return;
			}
		}

		public void OnPopupMenuDataView(int a, ref bool b, int c, int d)
		{
			if (m_OnPopupMenuDataViewDelegate != null)
			{
				m_OnPopupMenuDataViewDelegate(a, ref b, c, d);
				return;
			}
		}

		public void OnPopupMenuLegend(int a, ref bool b, int c, int d)
		{
			if (m_OnPopupMenuLegendDelegate != null)
			{
				m_OnPopupMenuLegendDelegate(a, ref b, c, d);
				return;
			}
		}

		public void OnPopupMenuAnnotation(int a, ref bool b, int c, int d)
		{
			if (m_OnPopupMenuAnnotationDelegate != null)
			{
				m_OnPopupMenuAnnotationDelegate(a, ref b, c, d);
				return;
			}
		}

		public void OnPopupMenuLimit(int a, ref bool b, int c, int d)
		{
			if (m_OnPopupMenuLimitDelegate != null)
			{
				m_OnPopupMenuLimitDelegate(a, ref b, c, d);
				return;
			}
		}

		/// <summary>
		/// Parameterless events are still skipped when the field is null, so raising one with no
		/// handler costs only the null check.
		/// </summary>
		public void OnClick()
		{
			if (m_OnClickDelegate != null)
			{
				m_OnClickDelegate();
				return;
			}
		}

		public void OnDblClick()
		{
			if (m_OnDblClickDelegate != null)
			{
				m_OnDblClickDelegate();
				return;
			}
		}

		/// <summary>
		/// OnMouseDown and OnMouseUp take two shorts and two ints, while OnMouseMove takes one
		/// short and two ints. Each delegate type must match its method's parameter list, so
		/// handlers cannot be moved between these fields.
		/// </summary>
		public void OnMouseDown(short a, short b, int c, int d)
		{
			if (m_OnMouseDownDelegate != null)
			{
				m_OnMouseDownDelegate(a, b, c, d);
				return;
			}
		}

		public void OnMouseMove(short a, int b, int c)
		{
			if (m_OnMouseMoveDelegate != null)
			{
				m_OnMouseMoveDelegate(a, b, c);
				return;
			}
		}

		public void OnMouseUp(short a, short b, int c, int d)
		{
			if (m_OnMouseUpDelegate != null)
			{
				m_OnMouseUpDelegate(a, b, c, d);
				return;
			}
		}

		public void OnDataCursorChange(int a)
		{
			if (m_OnDataCursorChangeDelegate != null)
			{
				m_OnDataCursorChangeDelegate(a);
				return;
			}
		}

		/// <summary>
		/// The int and the two doubles are passed by value, so a handler can read them but cannot
		/// alter what the caller holds. The X and Y span and min variants below share this shape,
		/// but each uses its own delegate field.
		/// </summary>
		public void OnXAxisSpanChange(int a, double b, double c)
		{
			if (m_OnXAxisSpanChangeDelegate != null)
			{
				m_OnXAxisSpanChangeDelegate(a, b, c);
				return;
			}
		}

		public void OnXAxisMinChange(int a, double b, double c)
		{
			if (m_OnXAxisMinChangeDelegate != null)
			{
				m_OnXAxisMinChangeDelegate(a, b, c);
				return;
			}
		}

		public void OnYAxisSpanChange(int a, double b, double c)
		{
			if (m_OnYAxisSpanChangeDelegate != null)
			{
				m_OnYAxisSpanChangeDelegate(a, b, c);
				return;
			}
		}

		public void OnYAxisMinChange(int a, double b, double c)
		{
			if (m_OnYAxisMinChangeDelegate != null)
			{
				m_OnYAxisMinChangeDelegate(a, b, c);
				return;
			}
		}

		/// <summary>
		/// The label text travels as ref string c, so a handler can replace it with a new string
		/// and the caller receives that string. With no handler set, c comes back as it came in,
		/// including when it is null. OnYAxisCustomizeLabel below works the same way.
		/// </summary>
		public void OnXAxisCustomizeLabel(int a, double b, ref string c)
		{
			if (m_OnXAxisCustomizeLabelDelegate != null)
			{
				m_OnXAxisCustomizeLabelDelegate(a, b, ref c);
				return;
			}
		}

		public void OnYAxisCustomizeLabel(int a, double b, ref string c)
		{
			if (m_OnYAxisCustomizeLabelDelegate != null)
			{
				m_OnYAxisCustomizeLabelDelegate(a, b, ref c);
				return;
			}
		}

		/// <summary>
		/// OnBeforePrint and OnAfterPrint use separate fields; setting one never causes the other
		/// to run.
		/// </summary>
		public void OnBeforePrint()
		{
			if (m_OnBeforePrintDelegate != null)
			{
				m_OnBeforePrintDelegate();
				return;
			}
		}

		public void OnAfterPrint()
		{
			if (m_OnAfterPrintDelegate != null)
			{
				m_OnAfterPrintDelegate();
				return;
			}
		}

		/// <summary>
		/// The two ints are passed by value and forwarded in the same order they arrive.
		/// </summary>
		public void OnClickDataPoint(int a, int b)
		{
			if (m_OnClickDataPointDelegate != null)
			{
				m_OnClickDataPointDelegate(a, b);
				return;
			}
		}

		public void OnClickAnnotation(int a)
		{
			if (m_OnClickAnnotationDelegate != null)
			{
				m_OnClickAnnotationDelegate(a);
				return;
			}
		}

		/// <summary>
		/// The got-focus and lost-focus methods from here on each take one int and forward it
		/// unchanged. Each is independent, so a handler on OnGotFocusChannel does not run for
		/// OnLostFocusChannel.
		/// </summary>
		public void OnGotFocusChannel(int a)
		{
			if (m_OnGotFocusChannelDelegate != null)
			{
				m_OnGotFocusChannelDelegate(a);
				return;
			}
		}

		public void OnGotFocusXAxis(int a)
		{
			if (m_OnGotFocusXAxisDelegate != null)
			{
				m_OnGotFocusXAxisDelegate(a);
				return;
			}
		}

		public void OnGotFocusYAxis(int a)
		{
			if (m_OnGotFocusYAxisDelegate != null)
			{
				m_OnGotFocusYAxisDelegate(a);
				return;
			}
		}

		public void OnGotFocusDataCursor(int a)
		{
			if (m_OnGotFocusDataCursorDelegate != null)
			{
				m_OnGotFocusDataCursorDelegate(a);
				return;
			}
		}

		public void OnGotFocusDataView(int a)
		{
			if (m_OnGotFocusDataViewDelegate != null)
			{
				m_OnGotFocusDataViewDelegate(a);
				return;
			}
		}

		public void OnGotFocusLegend(int a)
		{
			if (m_OnGotFocusLegendDelegate != null)
			{
				m_OnGotFocusLegendDelegate(a);
				return;
			}
		}

		public void OnLostFocusChannel(int a)
		{
			if (m_OnLostFocusChannelDelegate != null)
			{
				m_OnLostFocusChannelDelegate(a);
				return;
			}
		}

		public void OnLostFocusXAxis(int a)
		{
			if (m_OnLostFocusXAxisDelegate != null)
			{
				m_OnLostFocusXAxisDelegate(a);
				return;
			}
		}

		public void OnLostFocusYAxis(int a)
		{
			if (m_OnLostFocusYAxisDelegate != null)
			{
				m_OnLostFocusYAxisDelegate(a);
				return;
			}
		}

		public void OnLostFocusDataCursor(int a)
		{
			if (m_OnLostFocusDataCursorDelegate != null)
			{
				m_OnLostFocusDataCursorDelegate(a);
				return;
			}
		}

		public void OnLostFocusDataView(int a)
		{
			if (m_OnLostFocusDataViewDelegate != null)
			{
				m_OnLostFocusDataViewDelegate(a);
				return;
			}
		}

		public void OnLostFocusLegend(int a)
		{
			if (m_OnLostFocusLegendDelegate != null)
			{
				m_OnLostFocusLegendDelegate(a);
				return;
			}
		}

		public void OnLimitLine1PositionChange(int a, double b, double c)
		{
			if (m_OnLimitLine1PositionChangeDelegate != null)
			{
				m_OnLimitLine1PositionChangeDelegate(a, b, c);
				return;
			}
		}

		public void OnLimitLine2PositionChange(int a, double b, double c)
		{
			if (m_OnLimitLine2PositionChangeDelegate != null)
			{
				m_OnLimitLine2PositionChangeDelegate(a, b, c);
				return;
			}
		}

		/// <summary>
		/// OnBeforeLoadProperties and OnAfterLoadProperties carry no data; a handler learns only
		/// that the call happened, and each event needs its own field assigned.
		/// </summary>
		public void OnBeforeLoadProperties()
		{
			if (m_OnBeforeLoadPropertiesDelegate != null)
			{
				m_OnBeforeLoadPropertiesDelegate();
				return;
			}
		}

		public void OnAfterLoadProperties()
		{
			if (m_OnAfterLoadPropertiesDelegate != null)
			{
				m_OnAfterLoadPropertiesDelegate();
				return;
			}
		}

		/// <summary>
		/// Being internal, the constructor can be called only from this assembly. It sets every
		/// field to its default explicitly, so a new helper starts with the cookie at zero and no
		/// handlers attached, and every interface method does nothing until its field is assigned.
		/// </summary>
		internal IiPlotXEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_OnBeforeZoomBoxDelegate = null;
			m_OnAnnotationCoordinatesChangeDelegate = null;
			m_OnKeyPressDelegate = null;
			m_OnKeyDownDelegate = null;
			m_OnKeyUpDelegate = null;
			m_OnAnnotationCoordinatesChangeFinishedDelegate = null;
			m_OnGotFocusAnnotationDelegate = null;
			m_OnLostFocusAnnotationDelegate = null;
			m_OnPopupMenuChannelDelegate = null;
			m_OnPopupMenuXAxisDelegate = null;
			m_OnPopupMenuYAxisDelegate = null;
			m_OnPopupMenuDataCursorDelegate = null;
			m_OnPopupMenuDataViewDelegate = null;
			m_OnPopupMenuLegendDelegate = null;
			m_OnPopupMenuAnnotationDelegate = null;
			m_OnPopupMenuLimitDelegate = null;
			m_OnClickDelegate = null;
			m_OnDblClickDelegate = null;
			m_OnMouseDownDelegate = null;
			m_OnMouseMoveDelegate = null;
			m_OnMouseUpDelegate = null;
			m_OnDataCursorChangeDelegate = null;
			m_OnXAxisSpanChangeDelegate = null;
			m_OnXAxisMinChangeDelegate = null;
			m_OnYAxisSpanChangeDelegate = null;
			m_OnYAxisMinChangeDelegate = null;
			m_OnXAxisCustomizeLabelDelegate = null;
			m_OnYAxisCustomizeLabelDelegate = null;
			m_OnBeforePrintDelegate = null;
			m_OnAfterPrintDelegate = null;
			m_OnClickDataPointDelegate = null;
			m_OnClickAnnotationDelegate = null;
			m_OnGotFocusChannelDelegate = null;
			m_OnGotFocusXAxisDelegate = null;
			m_OnGotFocusYAxisDelegate = null;
			m_OnGotFocusDataCursorDelegate = null;
			m_OnGotFocusDataViewDelegate = null;
			m_OnGotFocusLegendDelegate = null;
			m_OnLostFocusChannelDelegate = null;
			m_OnLostFocusXAxisDelegate = null;
			m_OnLostFocusYAxisDelegate = null;
			m_OnLostFocusDataCursorDelegate = null;
			m_OnLostFocusDataViewDelegate = null;
			m_OnLostFocusLegendDelegate = null;
			m_OnLimitLine1PositionChangeDelegate = null;
			m_OnLimitLine2PositionChangeDelegate = null;
			m_OnBeforeLoadPropertiesDelegate = null;
			m_OnAfterLoadPropertiesDelegate = null;
		}
	}
}
