/*
 * Declares the .NET side of a COM component's interop surface: a dispatch-only event interface,
 * one delegate per event, enumerations whose numeric ordinals are what cross the COM boundary, and
 * two sequentially laid out structs. Events raised by the COM object arrive through ITcpsEvents by
 * dispatch ID. The matching delegates let .NET handlers receive the same arguments. No state is
 * held anywhere in these types.
 */
using System;
using System.Runtime.Serialization.Formatters;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security.Permissions;

namespace IoNvtAx
{
		// ITcpsEvents
	[ComImport, TypeLibType((short)4096), InterfaceType((short)2), Guid("29936098-2E3E-4961-9DC0-B0F8BDE250F6")]
	public interface ITcpsEvents
	{
		/// <summary>
		/// InterfaceType 2 makes this IDispatch-only, so the source raises events by DispId; these
		/// numbers, not method order or names, must match the type library. InternalCall marks the
		/// bodies as runtime-supplied.
		/// </summary>
		[DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
		void OnStatus([In] TcpsStatusEventT AStatus);
		/// <summary>
		/// Carries the component's error category alongside the SDK's own numeric code and a BSTR
		/// description marshalled to a .NET string.
		/// </summary>
		[DispId(2), MethodImpl(MethodImplOptions.InternalCall)]
		void OnError([In] TcpsErrorT ACode, [In] int ASdkCode, [In, MarshalAs(UnmanagedType.BStr)] string ASdkDesc);
		[DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
		void OnWrite();
		[DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
		void OnRead();
		[DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
		void OnCmd();
	}

	// ITcpsEvents_OnCmdEventHandler
	[ComVisible(false)]
	public delegate void ITcpsEvents_OnCmdEventHandler();

	// ITcpsEvents_OnErrorEventHandler
	[ComVisible(false)]
	public delegate void ITcpsEvents_OnErrorEventHandler([In] TcpsErrorT ACode, [In] int ASdkCode, [In, MarshalAs(UnmanagedType.BStr)] string ASdkDesc);

	// ITcpsEvents_OnReadEventHandler
	[ComVisible(false)]
	public delegate void ITcpsEvents_OnReadEventHandler();

	// ITcpsEvents_OnStatusEventHandler
	[ComVisible(false)]
	public delegate void ITcpsEvents_OnStatusEventHandler([In] TcpsStatusEventT AStatus);

	// ITcpsEvents_OnWriteEventHandler
	[ComVisible(false)]
	public delegate void ITcpsEvents_OnWriteEventHandler();

	// IoNvtBaudrateT
	[Guid("7628650A-702E-4FEC-8A0C-9CCB77CF490A")]
	public enum IoNvtBaudrateT
	{
		/// <summary>
		/// Values are ordinals, not rates: IONVT_BAUDRATE_9600 is 5, so casting 9600 to this enum
		/// yields a value with no named member.
		/// </summary>
		IONVT_BAUDRATE_300 = 0,
		IONVT_BAUDRATE_600 = 1,
		IONVT_BAUDRATE_1200 = 2,
		IONVT_BAUDRATE_2400 = 3,
		IONVT_BAUDRATE_4800 = 4,
		IONVT_BAUDRATE_9600 = 5,
		IONVT_BAUDRATE_19200 = 6,
		IONVT_BAUDRATE_38400 = 7,
		IONVT_BAUDRATE_57600 = 8,
		IONVT_BAUDRATE_115200 = 9
	}

	// IoNvtBinaryEventT
	[Guid("E204D854-B7A9-41FC-866A-2D20F11CA7B2")]
	public enum IoNvtBinaryEventT
	{
		/// <summary>
		/// Zero is GET_INPUTS, so a default-initialized field of this type reads as that event.
		/// </summary>
		IONVT_EVENT_GET_INPUTS = 0,
		IONVT_EVENT_GET_OUTPUTS = 1,
		IONVT_EVENT_SET_OUTPUTS = 2,
		IONVT_EVENT_SET_OUTPUT_PIN = 3,
		IONVT_EVENT_INPUT_CHANGE = 4
	}

	// IoNvtDatasizeT
	[Guid("AF7842DE-F68F-4E29-917E-8791FBD4FE78")]
	public enum IoNvtDatasizeT
	{
		/// <summary>
		/// Seven data bits map to 0 and eight to 1, so the numeric value is not the bit count.
		/// </summary>
		IONVT_DATASIZE_7 = 0,
		IONVT_DATASIZE_8 = 1
	}

	// IoNvtErrorT
	[Guid("B5B9E735-8EBD-49D8-B3EF-CF3432ED8057")]
	public enum IoNvtErrorT
	{
		/// <summary>
		/// Because OPEN is 0, default(IoNvtErrorT) reads as an open error.
		/// </summary>
		IONVT_ERROR_OPEN = 0,
		IONVT_ERROR_CLOSE = 1,
		IONVT_ERROR_SET_OUTPUT_PIN = 2,
		IONVT_ERROR_GET_INPUTS = 3,
		IONVT_ERROR_GET_OUTPUTS = 4,
		IONVT_ERROR_SET_OUTPUTS = 5,
		IONVT_ERROR_SEND = 6,
		IONVT_ERROR_SET_SERIAL = 7,
		IONVT_ERROR_GET_SERIAL = 8,
		IONVT_ERROR_TEA_AUTH = 9,
		IONVT_ERROR_THREAD_EXIT = 10
	}

	// IoNvtHandshakeT
	[Guid("C663FFD8-B71E-44CA-B289-99239965610F")]
	public enum IoNvtHandshakeT
	{
		IONVT_HANDSHAKE_NONE = 0,
		IONVT_HANDSHAKE_XONXOFF = 1,
		IONVT_HANDSHAKE_RTSCTS = 2
	}

	// IoNvtInCountT
	[Guid("523ECA7E-5876-4700-9C99-ABCC39355A25")]
	public enum IoNvtInCountT
	{
		/// <summary>
		/// Input counts 8 and 12 are encoded as ordinals 0 and 1.
		/// </summary>
		IONVT_IN_COUNT_8 = 0,
		IONVT_IN_COUNT_12 = 1
	}

	// IoNvtParityT
	[Guid("5FACF58F-EBD7-41CC-BDC1-C0EBFE99E679")]
	public enum IoNvtParityT
	{
		IONVT_PARITY_NONE = 0,
		IONVT_PARITY_ODD = 1,
		IONVT_PARITY_EVEN = 2,
		IONVT_PARITY_MARK = 3
	}

	// IoNvtSerialT
	[StructLayout(LayoutKind.Sequential, Pack = 4)]
	[Guid("17FD242A-27F1-49FA-B96A-38F16A0011A2")]
	public struct IoNvtSerialT
	{
		/// <summary>
		/// Sequential layout with int-backed enums gives five 4-byte fields in declaration order,
		/// 20 bytes, so reordering these fields changes what native code reads.
		/// </summary>
		public IoNvtBaudrateT Baudrate;
		public IoNvtDatasizeT Datasize;
		public IoNvtParityT Parity;
		public IoNvtHandshakeT Handshake;
		public IoNvtStopbitsT Stopbits;
	}

	// IoNvtStatusEventT
	[Guid("A03DEAEC-DFBE-45BF-ABE3-B4C40E91F73C")]
	public enum IoNvtStatusEventT
	{
		/// <summary>
		/// Ordinals differ from IoNvtStatusT: CONNECTING is 0 here but 1 there, so the two enums
		/// cannot be cast into each other.
		/// </summary>
		IONVT_STATUS_EVENT_CONNECTING = 0,
		IONVT_STATUS_EVENT_CONNECT = 1,
		IONVT_STATUS_EVENT_DISCONNECT = 2
	}

	// IoNvtStatusT
	[Guid("5B1880B8-6FA1-4321-9F75-F28D43D2A0EB")]
	public enum IoNvtStatusT
	{
		IONVT_STATUS_CLOSED = 0,
		IONVT_STATUS_CONNECTING = 1,
		IONVT_STATUS_CONNECTED = 2
	}

	// IoNvtStopbitsT
	[Guid("BE0BB0B1-65AF-4B6F-81F4-2D0F729D1FF7")]
	public enum IoNvtStopbitsT
	{
		IONVT_STOPBITS_1 = 0,
		IONVT_STOPBITS_2 = 1,
		/// <summary>
		/// ONEHALF is 2, after STOPBITS_2, so numeric order does not follow stop-bit length.
		/// </summary>
		IONVT_STOPBITS_ONEHALF = 2
	}

	// PsDowlErrorT
	[Guid("B10EE36F-F02A-41FB-A4AD-144ED6A4A12D")]
	public enum PsDowlErrorT
	{
		/// <summary>
		/// Zero-initialized values read as PSDOWL_ERROR_OPEN.
		/// </summary>
		PSDOWL_ERROR_OPEN = 0,
		PSDOWL_ERROR_CLOSE = 1,
		PSDOWL_ERROR_CONNECT = 2,
		PSDOWL_ERROR_LISTEN = 3,
		PSDOWL_ERROR_TEA_AUTH = 4,
		PSDOWL_ERROR_THREAD_EXIT = 5,
		PSDOWL_ERROR_PAGE_MEM_ALLOC = 6,
		PSDOWL_ERROR_SDK = 7
	}

	// PsDowlModeT
	[Guid("1CCB0955-2A98-4617-B087-0EED2DB61522")]
	public enum PsDowlModeT
	{
		/// <summary>
		/// Zero selects RAW mode, which is therefore what a default-initialized value means.
		/// </summary>
		PSDOWL_MODE_RAW = 0,
		PSDOWL_MODE_REPBUF = 1,
		PSDOWL_MODE_AUTO = 2
	}

	// PsDowlStatusT
	[Guid("E3B9C8F8-39C7-4E74-834F-56F1AFEA5946")]
	public enum PsDowlStatusT
	{
		PSDOWL_STATUS_CLOSE = 0,
		PSDOWL_STATUS_CONNECTING = 1,
		PSDOWL_STATUS_DOWNLOAD = 2,
		PSDOWL_STATUS_DOWNLOAD_ALL = 3,
		PSDOWL_STATUS_DELETE = 4,
		PSDOWL_STATUS_TRYING_LISTEN = 5,
		PSDOWL_STATUS_LISTEN = 6
	}

	// TcpsConfigT
	[StructLayout(LayoutKind.Sequential, Pack = 4)]
	[Guid("257966F0-77F1-48D3-958B-4B8FAB3DFDC0")]
	public struct TcpsConfigT
	{
		/// <summary>
		/// Fourteen sequential ints give a 56-byte layout; nothing in this type limits their
		/// ranges, unlike IoNvtSerialT's enum fields.
		/// </summary>
		public int Port;
		public int Baudrate;
		public int Databits;
		public int Parity;
		public int Handshake;
		public int Stopbits;
		public int RemotePort;
		public int CallTime;
		public int RetryTime;
		public int Nvt;
		public int FlashMode;
		public int TriggerPattern;
		public int TriggerMask;
		public int TriggerLen;
	}

	// TcpsErrorT
	[Guid("C3C440B1-6032-445B-834B-40DAA1941B4A")]
	public enum TcpsErrorT
	{
		TCPS_ERROR_OPEN = 0,
		TCPS_ERROR_CLOSE = 1,
		TCPS_ERROR_CONNECT = 2,
		TCPS_ERROR_READ = 3,
		TCPS_ERROR_WRITE = 4,
		TCPS_ERROR_CMD = 5,
		TCPS_ERROR_TEA_AUTH = 6
	}

	// TcpsStatusEventT
	[Guid("1B271AE1-3397-4A0B-8BFF-B73A6503100D")]
	public enum TcpsStatusEventT
	{
		/// <summary>
		/// CLOSE is 1 here but TCPS_STATUS_CLOSE is 0 in TcpsStatusT, so status events and statuses
		/// are separate numberings.
		/// </summary>
		TCPS_STATUS_EVENT_OPEN = 0,
		TCPS_STATUS_EVENT_CLOSE = 1,
		TCPS_STATUS_EVENT_CONNECTING = 2,
		TCPS_STATUS_EVENT_READING = 3,
		TCPS_STATUS_EVENT_WRITING = 4
	}

	// TcpsStatusT
	[Guid("3A3579B5-7428-4860-A388-A8FFC115276B")]
	public enum TcpsStatusT
	{
		/// <summary>
		/// Zero is CLOSE, so a default-initialized status reads as closed.
		/// </summary>
		TCPS_STATUS_CLOSE = 0,
		TCPS_STATUS_OPEN = 1,
		TCPS_STATUS_READ = 2,
		TCPS_STATUS_WRITE = 3,
		TCPS_STATUS_CMD = 4
	}




}
