/*
 * Declares the XML values component's COM enums (its states, status-event kinds and error codes)
 * and its coclass interface. The interface's properties hold the connection settings, and its
 * events deliver status, values XML, setup XML and errors.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

/// <summary>
/// These numbers cross COM as plain ints, so keep each one fixed. Each error code below equals its
/// matching state minus 2: OpcxSetCalib is 8, and OpcxErrSetCalib is 6.
/// </summary>
[Guid("970C681B-B76B-451E-9592-392353CA1247")]
public enum IoXmlStatusT
{
    OpcxIdle = 0,
    OpcxReady = 1,
    OpcxReadValuesXml = 2,
    OpcxReadSetupXml = 3,
    OpcxSendSetup = 4,
    OpcxSetOutput = 5,
    OpcxSetRange = 6,
    OpcxSetName = 7,
    OpcxSetCalib = 8,
}

[Guid("BA49A5BA-A569-4BF5-87D2-CCF035427344")]
public enum IoXmlStatusEventT
{
    OpcxOpened = 0,
    OpcxClosed = 1,
    OpcxBusy = 2,
    OpcxAction = 3,
}

[Guid("E372AAF6-CD61-454B-9CCA-B9541F6BF6AC")]
public enum IoXmlErrorT
{
    OpcxErrReadValuesXml = 0,
    OpcxErrReadSetupXml = 1,
    OpcxErrSendSetup = 2,
    OpcxErrSetOutput = 3,
    OpcxErrSetRange = 4,
    OpcxErrSetName = 5,
    OpcxErrSetCalib = 6,
}

/// <summary>
/// Coclass interface of the XML values component: IIoXml with its connection properties and the
/// IIoXmlEvents events. New on it creates IoXmlClass.
/// </summary>
[ComImport, Guid("35CFADB1-8B33-4FC1-8294-5A56FB638233"), CoClass(typeof(IoXmlClass))]
public interface IoXml : IIoXml
{
    string IP { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    int Port { get; set; }
    string Username { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    string Password { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    int OldVerSupport { get; set; }

    event IIoXmlEvents_OnStatusEventHandler OnStatus;
    event IIoXmlEvents_OnValuesXmlEventHandler OnValuesXml;
    event IIoXmlEvents_OnSetupXmlEventHandler OnSetupXml;
    event IIoXmlEvents_OnErrorEventHandler OnError;
}
