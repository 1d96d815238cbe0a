/*
 * Delegate type for IPosLogEvents.OnError callbacks, not exposed to COM.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IPosLogEvents_OnErrorEventHandler(PosLogErrorT ACode);
