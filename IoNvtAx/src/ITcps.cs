/*
 * Declares a dual COM interface for opening and closing, reading and writing configuration as
 * address strings plus a TcpsConfigT struct, resetting, and retrieving status and last-error
 * details.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace IoNvtAx
{
	[Guid("99CB93BA-A8A8-4E2A-8551-311E1130D998")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[ComImport]
	public interface ITcps
	{
		[DispId(2)]
		int Open();

		[DispId(6)]
		int Close();

		[DispId(7)]
		TcpsStatusT GetStatus();

		[DispId(8)]
		void GetLastError(out int ASdkCode, out int ASysCode, [MarshalAs(UnmanagedType.BStr)] out string ASdkDesc, [MarshalAs(UnmanagedType.BStr)] out string ASysDesc, [In] int AGlobal);

		/// <summary>
		/// Returns the three addresses as BSTR strings and the remaining settings in AConfig,
		/// alongside an int result.
		/// </summary>
		[DispId(9)]
		int GetConfig([MarshalAs(UnmanagedType.BStr)] out string AMAC, [MarshalAs(UnmanagedType.BStr)] out string AIP, [MarshalAs(UnmanagedType.BStr)] out string ARemoteIP, out TcpsConfigT AConfig);

		[DispId(10)]
		int Read();

		/// <summary>
		/// AConfig is passed by reference but marked In, so it is marshaled only toward the COM
		/// object.
		/// </summary>
		[DispId(11)]
		int Write([MarshalAs(UnmanagedType.BStr)][In] string AIP, [MarshalAs(UnmanagedType.BStr)][In] string ARemoteIP, [In] ref TcpsConfigT AConfig, [In] int AReset);

		[DispId(12)]
		int ResetDevice();

		[DispId(13)]
		void ClrConfig([In] ref TcpsConfigT AConfig);
	}
}
