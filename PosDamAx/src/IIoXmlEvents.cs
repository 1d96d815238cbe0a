/*
 * Declares the event source interface that the COM object calls back into. Each callback is
 * matched by its DispId, and each has a matching delegate type with the same parameters.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

/// <summary>
/// The interface is IDispatch-only, so callbacks are resolved purely by DispId; member order here
/// does not affect binding.
/// </summary>
[System.Runtime.InteropServices.ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("6C116A25-2C31-4665-BD99-8C8742607A05"), System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
public interface IIoXmlEvents
{
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(1)]
    void OnStatus([System.Runtime.InteropServices.In] IoXmlStatusEventT AStatusEvent, [System.Runtime.InteropServices.In] IoXmlStatusT AStatus);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(3)]
    void OnValuesXml([System.Runtime.InteropServices.In] int ACount);
    /// <summary>
    /// The parameters carry no [In] attribute, but by-value parameters are marshaled in only by
    /// default, so this matches the explicit [In] on OnStatus.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(4)]
    void OnSetupXml(IoXmlStatusT AStatus, int ACount);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(6)]
    void OnError(IoXmlErrorT ACode);
}
