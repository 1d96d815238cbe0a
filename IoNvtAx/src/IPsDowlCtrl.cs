/*
 * Declares the dispatch-only event interface a COM object fires for status changes, received data
 * sizes, auto-detection values, disconnects and errors. It comes with matching ComVisible(false)
 * delegates whose parameters copy each event method, so managed handlers can be attached.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace IoNvtAx
{
	/// <summary>
	/// Events are dispatched by DispId, so renumbering any of them would stop the corresponding
	/// handler from being invoked.
	/// </summary>
	[Guid("AC5D4303-5DF1-43ED-AB0A-35BB057AD4D1")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface IPsDowlEvents
	{
		[DispId(1)]
		void OnStatus([MarshalAs(UnmanagedType.BStr)][In] string AIP, [In] int APort, [In] PsDowlStatusT AStatus);

		[DispId(2)]
		void OnReceive([In] int ASize);

		[DispId(3)]
		void OnAutoDetect([In] int ARepBuf, [In] int ANvt, [In] int ATea);

		/// <summary>
		/// Carries the same address, port and status values as OnStatus plus an extra AReady int.
		/// </summary>
		[DispId(4)]
		void OnDisconnect([MarshalAs(UnmanagedType.BStr)][In] string AIP, [In] int APort, [In] PsDowlStatusT AStatus, [In] int AReady);

		[DispId(5)]
		void OnError([In] PsDowlErrorT ACode, [In] int ASdkCode, [MarshalAs(UnmanagedType.BStr)][In] string ASdkDesc);
	}

	[ComVisible(false)]
	public delegate void IPsDowlEvents_OnAutoDetectEventHandler([In] int ARepBuf, [In] int ANvt, [In] int ATea);

	[ComVisible(false)]
	public delegate void IPsDowlEvents_OnDisconnectEventHandler([MarshalAs(UnmanagedType.BStr)][In] string AIP, [In] int APort, [In] PsDowlStatusT AStatus, [In] int AReady);

	[ComVisible(false)]
	public delegate void IPsDowlEvents_OnErrorEventHandler([In] PsDowlErrorT ACode, [In] int ASdkCode, [MarshalAs(UnmanagedType.BStr)][In] string ASdkDesc);

	[ComVisible(false)]
	public delegate void IPsDowlEvents_OnReceiveEventHandler([In] int ASize);

	[ComVisible(false)]
	public delegate void IPsDowlEvents_OnStatusEventHandler([MarshalAs(UnmanagedType.BStr)][In] string AIP, [In] int APort, [In] PsDowlStatusT AStatus);
}
