/*
 * Finds a COM connection point for a component's event interface and keeps a list for sink
 * helpers, each holding a cookie for its connection. The provider is built from the component's
 * object, and Init then looks up the connection point and creates an empty helper list.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;

namespace VB6ControlTest
{
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class __UserControl1_SinkHelper : __UserControl1
	{
		/// <summary>
		/// Holds the cookie that the connection point returns when this sink is advised; it stays
		/// zero until then.
		/// </summary>
		public int m_dwCookie  ;
		internal __UserControl1_SinkHelper()
		{
			m_dwCookie = 0;
		}
	}

	internal sealed partial class __UserControl1_EventProvider : __UserControl1_Event, IDisposable
	{
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
			// Interface identifier of the event interface whose connection point is requested.
			Guid tempGUID = new Guid(new byte[]{0x1F, 0xC0, 0x10, 0x58, 0x18, 0x0D, 0xD1, 0x48, 0x8B, 0x33, 0xF5, 0xCF, 0x3F, 0x1F, 0xB6, 0x92});
			// COM interop throws when the container has no matching connection point, so the
			// fields below stay unset.
			m_ConnectionPointContainer.FindConnectionPoint(ref tempGUID, out tempConnectionPoint);
			m_ConnectionPoint = tempConnectionPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		public __UserControl1_EventProvider(object pUnk)
		{
			// Throws InvalidCastException if the object does not implement
			// IConnectionPointContainer.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) pUnk;
		}

		public void Dispose()
		{
			// Runs the finalization logic right away; suppressing it afterwards stops the
			// collector from running it a second time.
			this.ReleaseConnectionPoint();
			GC.SuppressFinalize(this);
		}
	}
}
