/*
 * Declares the managed view of a dual COM interface, identified by the GUID below, through which
 * callers drive a COM object. Callers can open and close it, set and read output and input values
 * with timeouts, fetch status, error details and serial settings, and move data as VARIANTs or
 * BSTR strings.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace IoNvtAx
{
	[Guid("B7312FE8-AC95-4CDD-8C45-FEF311719D8D")]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[ComImport]
	public interface IIoNvt
	{
		/// <summary>
		/// Because the interface is dual, early-bound calls use vtable slots in declaration order,
		/// so members must not be reordered or inserted; the DispIds serve only late-bound calls.
		/// </summary>
		[DispId(3)]
		int Open();

		[DispId(4)]
		int Close();

		[DispId(9)]
		int SetOutputs([In] int Value, [In] int Timeout);

		[DispId(10)]
		int SetOutputPin([In] int PinNum, [In] int Value, [In] int Timeout);

		[DispId(11)]
		int GetInputs([In] int Timeout);

		[DispId(12)]
		int GetOutputs([In] int Timeout);

		[DispId(13)]
		int SetOutputsB([In] int Value, [In] int Timeout);

		[DispId(14)]
		int SetOutputPinB([In] int PinNum, [In] int Value, [In] int Timeout);

		/// <summary>
		/// Unlike GetInputs, which returns the int directly, this form delivers the value through
		/// Value beside its own int result.
		/// </summary>
		[DispId(15)]
		int GetInputsB(out int Value, [In] int Timeout);

		[DispId(16)]
		int GetOutputsB(out int Value, [In] int Timeout);

		[DispId(1)]
		void GetLastError(out int ASdkCode, out int ASysCode, [MarshalAs(UnmanagedType.BStr)] out string ASdkDesc, [MarshalAs(UnmanagedType.BStr)] out string ASysDesc, [In] int AGlobal);

		[DispId(5)]
		IoNvtStatusT GetStatus();

		[DispId(7)]
		int Read([MarshalAs(UnmanagedType.Struct)] out object AData, [In] int ASize);

		[DispId(17)]
		int WriteArray([MarshalAs(UnmanagedType.Struct)][In] ref object AData);

		[DispId(19)]
		int GetSerial([In] int ATimeout);

		[DispId(20)]
		int SetSerial([In] ref IoNvtSerialT ASerial, [In] int ATimeout);

		[DispId(21)]
		[return: MarshalAs(UnmanagedType.Struct)]
		object ReadArray([In] int ASize);

		[DispId(22)]
		int WriteStr([MarshalAs(UnmanagedType.BStr)][In] string AData);
	}
}
