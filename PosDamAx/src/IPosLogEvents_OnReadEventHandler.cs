/*
 * Delegate type mirroring IPosLogEvents.OnRead's int size, not exposed to COM.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IPosLogEvents_OnReadEventHandler(int ASize);
