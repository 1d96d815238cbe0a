/*
 * Declares the trap receiver's coclass interface, its dispatch-only event interface, the enums its
 * events carry and the delegates that managed handlers use. A COM sink is called by DISPID on
 * ISnmpTrapsEvents. The five delegates repeat those methods' parameter lists, in the same order,
 * for .NET subscribers of the coclass events.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

/// <summary>
/// Coclass interface of the trap receiver: ISnmpTraps with its port and MIB folder and the
/// ISnmpTrapsEvents events. New on it creates SnmpTrapsClass.
/// </summary>
[ComImport, Guid("E0909AF4-B24B-4D47-ADD9-ACABE43E327F"), CoClass(typeof(SnmpTrapsClass))]
public interface SnmpTraps : ISnmpTraps
{
    int Port { get; set; }
    string MibsDir { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }

    /// <summary>
    /// Each event takes the delegate below whose parameters match the ISnmpTrapsEvents method of
    /// the same name.
    /// </summary>
    event ISnmpTrapsEvents_OnInputEventHandler OnInput;
    event ISnmpTrapsEvents_OnAlarmEventHandler OnAlarm;
    event ISnmpTrapsEvents_OnSensorEventHandler OnSensor;
    event ISnmpTrapsEvents_OnAgentEventHandler OnAgent;
    event ISnmpTrapsEvents_OnStatusEventHandler OnStatus;
}

[Guid("290CF696-0618-4DF1-A402-B0E2F3E8FE89")]
public enum SnmpTrapsStatusT
{
    SnmpTrapsStStopped = 0,
    SnmpTrapsStStarting = 1,
    SnmpTrapsStStarted = 2,
    SnmpTrapsStError = 3,
}

/// <summary>
/// Comes with SnmpTrapsStError: why the receiver could not start.
/// </summary>
[Guid("FE9013B9-E7F4-420A-A927-37A77D17B3D3")]
public enum SnmpTrapsCodeT
{
    SnmpTrapsCdOk = 0,
    SnmpTrapsCdBind = 1,
}

[Guid("E01C6DF0-5C86-42CA-8740-BC9F8AB72E80")]
public enum SnmpTrapsSensStateT
{
    SnmpTrapsSsNormal = 0,
    SnmpTrapsSsOutOfRange = 1,
    SnmpTrapsSsInvalid = 2,
}

[Guid("FF53774C-4C7C-4689-B010-B9ADAFE6273A")]
public enum SnmpTrapsAlarmDescT
{
    SnmpTrapsAdUnknown = 0,
    SnmpTrapsAdOutOfRange = 1,
    SnmpTrapsAdInputOn = 2,
    SnmpTrapsAdInputOff = 3,
}

[Guid("E5C49DE8-CAB6-43E7-9F39-2B792F731621")]
public enum SnmpTrapsAgentTypeT
{
    SnmpTrapsAtColdStart = 0,
    SnmpTrapsAtLinkUp = 1,
}

/// <summary>
/// Dispatch-only event source of the trap receiver.
/// </summary>
[ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("BA58E11E-0FE3-442B-8D77-9E7587B800A7"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
public interface ISnmpTrapsEvents
{
    /// <summary>
    /// Because the interface is dispatch-only, callers reach members by these DISPIDs rather than
    /// by declaration order. The ids 1 to 5 must stay with their methods even if the methods are
    /// reordered.
    /// </summary>
    [DispId(1)]
    void OnInput([MarshalAs(UnmanagedType.BStr)] string AName, bool AAlarm, bool AValue, int ASrcIdx, [MarshalAs(UnmanagedType.BStr)] string AIP, int APort, [MarshalAs(UnmanagedType.BStr)] string ADevName, [MarshalAs(UnmanagedType.BStr)] string AMAC);
    /// <summary>
    /// Only OnAlarm carries a community string. IP, port, device name and MAC close every event's
    /// parameter list except OnStatus.
    /// </summary>
    [DispId(2)]
    void OnAlarm(bool ANewAlarm, int AId, SnmpTrapsAlarmDescT ADesc, int ASrcIdx, [MarshalAs(UnmanagedType.BStr)] string ACommunity, [MarshalAs(UnmanagedType.BStr)] string AIP, int APort, [MarshalAs(UnmanagedType.BStr)] string ADevName, [MarshalAs(UnmanagedType.BStr)] string AMAC);
    [DispId(3)]
    void OnSensor([MarshalAs(UnmanagedType.BStr)] string AName, int AId, SnmpTrapsSensStateT AState, double AValue, SnmpTrapsUnitT AUnit, int ASrcIdx, [MarshalAs(UnmanagedType.BStr)] string AIP, int APort, [MarshalAs(UnmanagedType.BStr)] string ADevName, [MarshalAs(UnmanagedType.BStr)] string AMAC);
    [DispId(4)]
    void OnAgent(SnmpTrapsAgentTypeT AType, [MarshalAs(UnmanagedType.BStr)] string AIP, int APort, [MarshalAs(UnmanagedType.BStr)] string ADevName, [MarshalAs(UnmanagedType.BStr)] string AMAC);
    /// <summary>
    /// Reports the receiver's state; ACode tells why when the state is SnmpTrapsStError.
    /// </summary>
    [DispId(5)]
    void OnStatus(SnmpTrapsStatusT AStatus, SnmpTrapsCodeT ACode);
}

/// <summary>
/// ComVisible(false) keeps these delegates out of what COM clients see; they serve only managed
/// event subscription.
/// </summary>
[ComVisible(false)]
public delegate void ISnmpTrapsEvents_OnInputEventHandler(string AName, bool AAlarm, bool AValue, int ASrcIdx, string AIP, int APort, string ADevName, string AMAC);

[ComVisible(false)]
public delegate void ISnmpTrapsEvents_OnAlarmEventHandler(bool ANewAlarm, int AId, SnmpTrapsAlarmDescT ADesc, int ASrcIdx, string ACommunity, string AIP, int APort, string ADevName, string AMAC);

[ComVisible(false)]
public delegate void ISnmpTrapsEvents_OnSensorEventHandler(string AName, int AId, SnmpTrapsSensStateT AState, double AValue, SnmpTrapsUnitT AUnit, int ASrcIdx, string AIP, int APort, string ADevName, string AMAC);

[ComVisible(false)]
public delegate void ISnmpTrapsEvents_OnAgentEventHandler(SnmpTrapsAgentTypeT AType, string AIP, int APort, string ADevName, string AMAC);

[ComVisible(false)]
public delegate void ISnmpTrapsEvents_OnStatusEventHandler(SnmpTrapsStatusT AStatus, SnmpTrapsCodeT ACode);
