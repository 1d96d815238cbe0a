/*
 * Declares the IDispatch-only callback interface the log object invokes for status, read,
 * download, delete and error notifications. Each method is matched by DispId and has a matching
 * delegate type with the same parameters.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

/// <summary>
/// Only DispIds matter for this IDispatch source interface, so changing a DispId here breaks the
/// callback binding, while moving a member does not.
/// </summary>
[System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch), Guid("6AB6A3EF-C56A-4C4C-B19F-CB4DB13E2552"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
public interface IPosLogEvents
{
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(1)]
    void OnStatus([System.Runtime.InteropServices.In] PosLogStatusEventT AStatusEvent, [System.Runtime.InteropServices.In] PosLogStatusT AStatus);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(2)]
    void OnRead(int ASize);
    [DispId(3), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    void OnDownload(int ACsv, int ACount);
    [DispId(4), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    void OnDelete(int AAll);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(5)]
    void OnError(PosLogErrorT ACode);
}
