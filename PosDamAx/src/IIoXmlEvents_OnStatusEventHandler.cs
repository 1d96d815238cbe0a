/*
 * Delegate type mirroring IIoXmlEvents.OnStatus's two enum parameters, not exposed to COM.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IIoXmlEvents_OnStatusEventHandler(IoXmlStatusEventT AStatusEvent, IoXmlStatusT AStatus);
