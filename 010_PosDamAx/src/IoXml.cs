using System.Runtime.InteropServices;

namespace PosDamAx;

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
