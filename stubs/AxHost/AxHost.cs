/*
 * Stand-in for System.Windows.Forms.AxHost, whose ActiveX hosting Mono does not implement. It is
 * a plain control that, when its handle is made, creates the control object from the CLSID (the
 * class that carries that GUID, looked up in the assemblies that the wrapper's assembly references),
 * then calls AttachInterfaces and CreateSink; DetachSink runs when the handle goes.
 * ConnectionPointCookie connects a sink through the source's IConnectionPointContainer.
 */
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace System.Windows.Forms
{
	public abstract class AxHost : Control
	{
		private readonly Guid clsid;
		private object ocx;

		protected AxHost(string clsid)
		{
			this.clsid = new Guid(clsid);
		}

		public object GetOcx()
		{
			return ocx;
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

		protected override void OnHandleCreated(EventArgs e)
		{
			base.OnHandleCreated(e);
			if (ocx == null)
				ocx = Activator.CreateInstance(FindControlClass());
			AttachInterfaces();
			CreateSink();
		}

		protected override void OnHandleDestroyed(EventArgs e)
		{
			DetachSink();
			base.OnHandleDestroyed(e);
		}

		private Type FindControlClass()
		{
			Assembly wrapper = GetType().Assembly;
			foreach (AssemblyName name in wrapper.GetReferencedAssemblies())
			{
				foreach (Type type in Assembly.Load(name).GetTypes())
				{
					if (type.IsClass && type.IsDefined(typeof(GuidAttribute), false) && type.GUID == clsid)
						return type;
				}
			}
			throw new COMException("Class not registered: " + clsid.ToString("B"), unchecked((int)0x80040154));
		}

		[AttributeUsage(AttributeTargets.Class)]
		public sealed class ClsidAttribute : Attribute
		{
			private readonly string val;

			public ClsidAttribute(string clsid)
			{
				val = clsid;
			}

			public string Value
			{
				get { return val; }
			}
		}

		public class ConnectionPointCookie
		{
			private IConnectionPoint connectionPoint;
			private int cookie;

			public ConnectionPointCookie(object source, object sink, Type eventInterface)
			{
				Guid iid = eventInterface.GUID;
				((IConnectionPointContainer)source).FindConnectionPoint(ref iid, out connectionPoint);
				connectionPoint.Advise(sink, out cookie);
			}

			public void Disconnect()
			{
				if (connectionPoint == null)
					return;
				connectionPoint.Unadvise(cookie);
				connectionPoint = null;
			}
		}
	}
}
