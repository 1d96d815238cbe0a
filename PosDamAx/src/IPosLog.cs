/*
 * Declares the managed view of a dual COM interface for an unmanaged log object, covering open,
 * close, delete, file writes, line and record reads, format conversion and loading from files. The
 * System import supplies the DateTime used as an out parameter of ReadRecArray. Several read
 * methods return their data as a VARIANT mapped to object, so the caller has to inspect the
 * runtime type of what comes back. As in the other dual interfaces, the member order fixes the
 * vtable layout, and the DispIds serve late-bound callers.
 */
using System;
using System.Runtime.InteropServices;

namespace PosDamAx;

/// <summary>
/// Dual interface: vtable slots follow declaration order, so members must not be reordered,
/// inserted or removed.
/// </summary>
[System.Runtime.InteropServices.ComImport, Guid("2C99EA40-97F9-4AB9-999C-872367F02FCC"), System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual), System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
public interface IPosLog
{
    [DispId(1), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    int Open();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(2)]
    int Close();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(3)]
    int Delete();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(4)]
    int DeleteAll();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(5)]
    int GetLogFile();
    /// <summary>
    /// Same out-parameter shape as IIoXml.GetLastError: two int codes and two BSTR descriptions,
    /// converted to strings and freed by the marshaler.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(6)]
    void GetLastError(out int ASdkCode, out int ASysCode, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ASdkDesc, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ASysDesc, [System.Runtime.InteropServices.In] int AGlobal);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(7)]
    PosLogStatusT GetStatus();
    /// <summary>
    /// The file name goes in as a BSTR. The int ASeek is filled by the callee alongside the int
    /// result.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(15)]
    int WriteToFile([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AName, out int ASeek);
    /// <summary>
    /// UnmanagedType.Struct maps the return value to a COM VARIANT, so the managed object's type
    /// depends on what the callee stores in it.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(16)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
    object ReadLnArray();
    [DispId(17), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    int ConvertBin2Csv();
    [DispId(18), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    void ResetLn();
    /// <summary>
    /// The data comes back through an out VARIANT, while the int return carries the call's result.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(19)]
    int ReadLn([System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]out object AData);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(20)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
    string ReadLnStr();
    /// <summary>
    /// The DateTime out parameter is marshaled from an OLE DATE by default. The record's data
    /// returns as a VARIANT and its type and group as enums.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(21)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
    object ReadRecArray(out DateTime ATime, out PosLogRecTypeT AType, out PosLogRecGroupT AGroup);
    /// <summary>
    /// LoadFromCsvFile and LoadFromBinFile each take a file name as a BSTR and return an int
    /// result.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(22)]
    int LoadFromCsvFile([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AName);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(23)]
    int LoadFromBinFile([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AName);
}
