/*
 * Declares the managed view of a dual COM interface, so that .NET code can call an unmanaged
 * object that exposes its sensor, range, calibration and output operations. Members have no
 * managed bodies: each call is routed by the runtime either through the vtable or through
 * IDispatch using its DispId. Most operations report through an int return value, and detailed
 * error data comes back separately through GetLastError's out parameters. Strings cross the
 * boundary as BSTRs and sensor records as the XmlSensorT struct. The interface holds no state of
 * its own; all state lives in the COM object behind it.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

/// <summary>
/// ComImport with this Guid makes the runtime bind the interface to the unmanaged IID. Because it
/// is dual, vtable callers rely on the order in which the members are declared. Reordering,
/// inserting or removing members shifts the vtable slots and breaks those calls, even if every
/// DispId stays the same.
/// </summary>
[System.Runtime.InteropServices.ComImport, Guid("35CFADB1-8B33-4FC1-8294-5A56FB638233"), System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual), System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
public interface IIoXml
{
    /// <summary>
    /// InternalCall together with ComImport means the runtime's COM interop layer supplies the
    /// implementation, so these declarations must never be given bodies.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(1)]
    int Open();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(2)]
    int Close();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(3)]
    int GetValuesXml();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(4)]
    int GetSetupXml();
    /// <summary>
    /// SetOutput, SetRange, SetSensName and SetCalib all take an int AId first and return an int
    /// result, which the caller is expected to check.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(5)]
    int SetOutput([System.Runtime.InteropServices.In] int AId, [System.Runtime.InteropServices.In] int AValue);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(6)]
    int SetRange([System.Runtime.InteropServices.In] int AId, [System.Runtime.InteropServices.In] float AMin, [System.Runtime.InteropServices.In] float AMax);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(7)]
    int SetSensName([System.Runtime.InteropServices.In] int AId, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AName);
    /// <summary>
    /// The callee allocates both description BSTRs, and the interop marshaler converts them to
    /// managed strings and frees them. The caller supplies the int AGlobal as input only.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(9)]
    void GetLastError(out int ASdkCode, out int ASysCode, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ASdkDesc, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ASysDesc, [System.Runtime.InteropServices.In] int AGlobal);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(10)]
    int IsBinaryInput([System.Runtime.InteropServices.In] XmlSensorTypeT AType);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(11)]
    int IsBinaryOutput([System.Runtime.InteropServices.In] XmlSensorTypeT AType);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(12)]
    int IsAnalogInput([System.Runtime.InteropServices.In] XmlSensorTypeT AType);
    /// <summary>
    /// The DispId is 22 even though this member sits between DispIds 12 and 8. Dispatch callers use
    /// the DispId, while vtable callers use the position, so sorting members by DispId would break
    /// vtable binding.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(22)]
    int GetValuesCount();
    /// <summary>
    /// GetValuesSensor, GetSetupSensor and GetSensor share one out-parameter shape: four BSTR
    /// strings plus an XmlSensorT struct, filled for the index i. GetSensor additionally takes an
    /// int ASetup input.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(8)]
    int GetValuesSensor([System.Runtime.InteropServices.In] int i, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AName, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ADevName, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AIP, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AMAC, out XmlSensorT ASensor);
    /// <summary>
    /// The struct is passed by reference but marked In, so the marshaler sends it to the callee
    /// without copying changes back. The returned BSTR is converted to a managed string.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(15)]
    [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
    string XmlSensorEnumToStr([System.Runtime.InteropServices.In] ref XmlSensorT ASensor, [System.Runtime.InteropServices.In] XmlSensorEnumToStrT AField);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(17)]
    int GetSetupCount();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(23)]
    int GetSetupSensor([System.Runtime.InteropServices.In] int i, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AName, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ADevName, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AIP, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AMAC, out XmlSensorT ASensor);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(16)]
    int GetSensor([System.Runtime.InteropServices.In] int i, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AName, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string ADevName, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AIP, [System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] out string AMAC, out XmlSensorT ASensor, [System.Runtime.InteropServices.In] int ASetup);
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(24)]
    int GetCount([System.Runtime.InteropServices.In] int ASetup);
    /// <summary>
    /// Unlike most members, GetStatus returns the IoXmlStatusT enum value directly instead of an
    /// int result code.
    /// </summary>
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(26)]
    IoXmlStatusT GetStatus();
    [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), DispId(13)]
    int SetCalib([System.Runtime.InteropServices.In] int AId, [System.Runtime.InteropServices.In] float ACalib);
}
