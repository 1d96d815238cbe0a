/*
 * Declares the dispatch-only event interface a COM object raises to report status, errors, binary
 * events, received data sizes and serial settings. It also declares one delegate per event, with
 * the same parameters, for managed handlers.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace IoNvtAx
{
	/// <summary>
	/// Being InterfaceIsIDispatch, calls arrive by DispId rather than slot order, so each DispId
	/// must match what the source object fires, and member order here carries no meaning.
	/// </summary>
	[Guid("3A48C7D3-C87B-4806-B149-18E6636C7467")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[ComImport]
	public interface IIoNvtEvents
	{
		[DispId(10)]
		void OnStatus([MarshalAs(UnmanagedType.BStr)][In] string AIP, [In] int APort, [In] IoNvtStatusEventT AStatus);

		[DispId(1)]
		void OnError([In] IoNvtErrorT ACode);

		[DispId(2)]
		void OnBinaryEvent([In] IoNvtBinaryEventT AEvent, [In] int AValue);

		[DispId(3)]
		void OnReceive([In] int ASize);

		[DispId(4)]
		void OnSerial([In] IoNvtBaudrateT ABaudrate, [In] IoNvtDatasizeT ADatasize, [In] IoNvtParityT AParity, [In] IoNvtHandshakeT AHandshake, [In] IoNvtStopbitsT AStopbits, [In] int ASet);
	}

	/// <summary>
	/// These delegates are marked not visible to COM, so they exist only for managed subscribers.
	/// </summary>
	[ComVisible(false)]
	public delegate void IIoNvtEvents_OnBinaryEventEventHandler([In] IoNvtBinaryEventT AEvent, [In] int AValue);

	[ComVisible(false)]
	public delegate void IIoNvtEvents_OnErrorEventHandler([In] IoNvtErrorT ACode);

	[ComVisible(false)]
	public delegate void IIoNvtEvents_OnReceiveEventHandler([In] int ASize);

	[ComVisible(false)]
	public delegate void IIoNvtEvents_OnSerialEventHandler([In] IoNvtBaudrateT ABaudrate, [In] IoNvtDatasizeT ADatasize, [In] IoNvtParityT AParity, [In] IoNvtHandshakeT AHandshake, [In] IoNvtStopbitsT AStopbits, [In] int ASet);

	[ComVisible(false)]
	public delegate void IIoNvtEvents_OnStatusEventHandler([MarshalAs(UnmanagedType.BStr)][In] string AIP, [In] int APort, [In] IoNvtStatusEventT AStatus);
}
