/*
 * Delegate type mirroring IIoXmlEvents.OnSetupXml's parameters, hidden from COM by
 * ComVisible(false).
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IIoXmlEvents_OnSetupXmlEventHandler(IoXmlStatusT AStatus, int ACount);
