/*
 * Declares a dual COM interface with three members: Start returns an int result, Stop returns
 * nothing, and GetStatus returns a SnmpTrapsStatusT enum value. Their declaration order fixes the
 * vtable slots, and the DispIds 2, 3 and 7 serve late-bound callers.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[System.Runtime.InteropServices.ComImport, Guid("E0909AF4-B24B-4D47-ADD9-ACABE43E327F"), System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual), System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
public interface ISnmpTraps
{
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(2)]
    int Start();
    [DispId(3), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    void Stop();
    [DispId(7), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
    SnmpTrapsStatusT GetStatus();
}
