/*
 * Hosts the ActiveX control: AttachInterfaces stores the control's interface in ocx, CreateSink
 * connects an event multicaster through a connection point, and DetachSink disconnects it, with
 * every step swallowing its exceptions.
 */
using AxHost = System.Windows.Forms.AxHost;
using VB6ControlTest;
using System.Runtime.InteropServices;
using System.ComponentModel; // for DesignTimeVisible
using System;
namespace AxVB6ControlTest
{
	[AxHost.ClsidAttribute("{14b24a37-0002-4b6e-836b-551414f37007}")]
	[DesignTimeVisible(true)]
	public class AxUserControl1:AxHost
	{
		private VB6ControlTest._UserControl1 ocx;
		private AxUserControl1EventMulticaster eventMulticaster;
		private AxHost.ConnectionPointCookie cookie;
		public AxUserControl1():base("14b24a37-0002-4b6e-836b-551414f37007")
		{
		}
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster = new AxUserControl1EventMulticaster(this);
				// Depends on ocx set by AttachInterfaces, which AxHost calls before creating the
				// sink; any failure here leaves cookie null.
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(VB6ControlTest.__UserControl1));
			}
			catch(Exception)
			{
			}
		} //CreateSink
		protected override void DetachSink()
		{
			try
			{
				// If CreateSink failed, cookie is null, so this throws a NullReferenceException
				// that the catch absorbs.
				cookie.Disconnect();
			}
			catch(Exception)
			{
			}
		}//DetachSink
		protected override void AttachInterfaces()
		{
			try
			{
				ocx = (VB6ControlTest._UserControl1)GetOcx();
			}
			catch(Exception)
			{
			}
		} //attachInterfaces
	}

	/// <summary>
	/// Exposes no class interface, so COM sees only the event interface it implements.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	public class AxUserControl1EventMulticaster:VB6ControlTest.__UserControl1
	{
		private AxUserControl1 parent;
		public AxUserControl1EventMulticaster(AxUserControl1 parent)
		{
			this.parent=parent;
		}
	}
}
