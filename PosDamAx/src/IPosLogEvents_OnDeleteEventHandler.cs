/*
 * Delegate type mirroring IPosLogEvents.OnDelete's int parameter, not exposed to COM.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IPosLogEvents_OnDeleteEventHandler(int AAll);
