/*
 * Stand-in for the VB6 ActiveX control UserControl1 (CLSID 14b24a37-0002-4b6e-836b-551414f37007),
 * which is not to be had off Windows. It implements the control's default interface and offers
 * one connection point, for the event interface __UserControl1, that keeps its advised sinks by
 * cookie.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace VB6ControlTest
{
	[Guid("14b24a37-0002-4b6e-836b-551414f37007")]
	public class UserControl1 : _UserControl1, IConnectionPointContainer
	{
		private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);
		private const int CONNECT_E_CANNOTCONNECT = unchecked((int)0x80040202);
		private readonly EventConnectionPoint events;

		public UserControl1()
		{
			events = new EventConnectionPoint(this);
		}

		/// <summary>The sinks advised on the event connection point, by cookie.</summary>
		public IReadOnlyDictionary<int, object> AdvisedSinks
		{
			get { return events.sinks; }
		}

		public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
		{
			if (riid != typeof(__UserControl1).GUID)
				throw new COMException("The control has no connection point for " + riid, CONNECT_E_NOCONNECTION);
			ppCP = events;
		}

		public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
		{
			throw new NotImplementedException();
		}

		private sealed class EventConnectionPoint : IConnectionPoint
		{
			internal readonly Dictionary<int, object> sinks = new Dictionary<int, object>();
			private readonly UserControl1 owner;
			private int lastCookie;

			internal EventConnectionPoint(UserControl1 owner)
			{
				this.owner = owner;
			}

			public void Advise(object pUnkSink, out int pdwCookie)
			{
				if (!(pUnkSink is __UserControl1))
					throw new COMException("The sink does not implement __UserControl1", CONNECT_E_CANNOTCONNECT);
				pdwCookie = ++lastCookie;
				sinks.Add(pdwCookie, pUnkSink);
			}

			public void Unadvise(int dwCookie)
			{
				if (!sinks.Remove(dwCookie))
					throw new COMException("No sink is advised with cookie " + dwCookie, CONNECT_E_NOCONNECTION);
			}

			public void GetConnectionInterface(out Guid pIID)
			{
				pIID = typeof(__UserControl1).GUID;
			}

			public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
			{
				ppCPC = owner;
			}

			public void EnumConnections(out IEnumConnections ppEnum)
			{
				throw new NotImplementedException();
			}
		}
	}
}
