/*
 * The VB6 control's interfaces as its interop library declares them: _UserControl1, the
 * control's default interface; __UserControl1, its event (source) interface; and
 * __UserControl1_Event, the managed event interface that __UserControl1_EventProvider implements
 * over the control's connection point. The control declares no members or events.
 */
using System.Runtime.InteropServices;

namespace VB6ControlTest
{
	public interface _UserControl1
	{
	}

	[Guid("5810C01F-0D18-48D1-8B33-F5CF3F1FB692")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface __UserControl1
	{
	}

	[ComEventInterface(typeof(__UserControl1), typeof(__UserControl1_EventProvider))]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public interface __UserControl1_Event
	{
	}

	internal sealed partial class __UserControl1_EventProvider
	{
		~__UserControl1_EventProvider()
		{
			ReleaseConnectionPoint();
		}

		/// <summary>
		/// The finalization logic, which Dispose runs early: unadvises every sink helper's cookie
		/// from the connection point and lets the connection point go. Before Init has run the
		/// provider holds neither, and there is nothing to do.
		/// </summary>
		private void ReleaseConnectionPoint()
		{
			if (m_ConnectionPoint == null)
				return;
			foreach (__UserControl1_SinkHelper sinkHelper in m_aEventSinkHelpers)
			{
				m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
			}
			m_aEventSinkHelpers.Clear();
			m_ConnectionPoint = null;
		}
	}
}
