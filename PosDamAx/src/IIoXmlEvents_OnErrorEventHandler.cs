/*
 * Delegate type for IIoXmlEvents.OnError callbacks, hidden from COM by ComVisible(false).
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IIoXmlEvents_OnErrorEventHandler(IoXmlErrorT ACode);
