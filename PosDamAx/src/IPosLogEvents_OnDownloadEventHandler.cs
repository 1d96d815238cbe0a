/*
 * Delegate type mirroring IPosLogEvents.OnDownload's two ints, not exposed to COM.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IPosLogEvents_OnDownloadEventHandler(int ACsv, int ACount);
