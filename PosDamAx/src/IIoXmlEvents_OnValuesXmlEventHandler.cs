/*
 * Delegate type mirroring IIoXmlEvents.OnValuesXml's single int count, not exposed to COM.
 */
using System.Runtime.InteropServices;

namespace PosDamAx;

[ComVisible(false)]
public delegate void IIoXmlEvents_OnValuesXmlEventHandler(int ACount);
