/*
 * Delegate type mirroring IPosLogEvents.OnStatus's two enum parameters, not exposed to COM.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IPosLogEvents_OnStatusEventHandler(PosLogStatusEventT AStatusEvent, PosLogStatusT AStatus);
