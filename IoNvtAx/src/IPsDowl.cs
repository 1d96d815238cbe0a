/*
 * Declares a dual COM interface for closing, listening, calling Get, GetAll and Delete, reading
 * data as VARIANTs, and querying status and error details.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace IoNvtAx
{
	[Guid("D0DC33ED-AC42-42BF-B8E1-F8E7E4FB7AC5")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[ComImport]
	public interface IPsDowl
	{
		[DispId(8)]
		int Close();

		[DispId(9)]
		int CloseClient();

		[DispId(10)]
		int Listen();

		[DispId(11)]
		int Get();

		[DispId(12)]
		int GetAll();

		[DispId(13)]
		int Delete();

		/// <summary>
		/// The four code and description parameters are ref, so callers must initialize them before
		/// calling, and their current values are also sent in.
		/// </summary>
		[DispId(14)]
		void GetLastError([In][Out] ref int ASdkCode, [In][Out] ref int ASysCode, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string ASdkDesc, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string ASysDesc, [In] int AGlobal);

		[DispId(16)]
		int Read([MarshalAs(UnmanagedType.Struct)] out object AData, [In] int ASize);

		[DispId(17)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object ReadArray([In] int ASize);

		[DispId(7)]
		PsDowlStatusT GetStatus();
	}
}
