/*
 * Declares the log component's coclass interface and the enums its members and events use. The
 * interface holds connection settings, an output-format flag and two record filters, and raises
 * events for status, reading, downloading, deleting and errors.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

/// <summary>
/// Coclass interface of the log component: IPosLog with its connection and filter properties and
/// the IPosLogEvents events. New on it creates PosLogClass.
/// </summary>
[ComImport, Guid("2C99EA40-97F9-4AB9-999C-872367F02FCC"), CoClass(typeof(PosLogClass))]
public interface PosLog : IPosLog
{
    string IP { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    int Port { get; set; }
    string Username { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    string Password { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    int Csv { get; set; }
    PosLogRecTypeT RecType { get; set; }
    PosLogRecGroupT RecGroup { get; set; }

    event IPosLogEvents_OnStatusEventHandler OnStatus;
    event IPosLogEvents_OnReadEventHandler OnRead;
    event IPosLogEvents_OnDownloadEventHandler OnDownload;
    event IPosLogEvents_OnDeleteEventHandler OnDelete;
    event IPosLogEvents_OnErrorEventHandler OnError;
}

/// <summary>
/// PosLogErrorT numbers its codes in its own order and cannot be derived from these values.
/// poserropen is 0 while posopen is 1, and poserrclose is 1 while posclose is 0.
/// </summary>
[Guid("98445170-2DFE-41A3-891E-5880DD04A840")]
public enum PosLogStatusT
{
    posclose = 0,
    posopen = 1,
    posdowncsv = 2,
    posdownbin = 3,
    posdel = 4,
    posdelall = 5,
}

[Guid("650EFC95-6A85-41AF-9E81-F1B7CF81F424")]
public enum PosLogStatusEventT
{
    posopened = 0,
    posclosed = 1,
    posstart = 2,
    posprogress = 3,
}

[Guid("743CCAA7-3C69-41D3-B5D2-15FFC65B2711")]
public enum PosLogErrorT
{
    poserropen = 0,
    poserrclose = 1,
    poserrconnect = 2,
    poserrdowncsv = 3,
    poserrdownbin = 4,
    poserrdel = 5,
    poserrdelall = 6,
    poserrwrite = 7,
    poserrconvertbin2csv = 8,
}

/// <summary>
/// The filter values cross COM as plain ints, so editing must keep each number fixed. Their zero
/// values are postypeall and posgroupall.
/// </summary>
[Guid("4E0A1410-FF9E-4B3D-B825-877FD1122789")]
public enum PosLogRecTypeT
{
    postypeall = 0,
    postypenormal = 1,
    postypealarm = 2,
}

[Guid("C61CA191-A55E-4CB1-A072-C9984910E050")]
public enum PosLogRecGroupT
{
    posgroupall = 0,
    posgroupsens = 1,
    posgroupbin = 2,
    posgroupin = 3,
    posgroupout = 4,
}
