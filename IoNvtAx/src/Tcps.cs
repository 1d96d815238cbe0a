using System;
using System.Runtime.InteropServices;

namespace IoNvtAx
{
	/// <summary>
	/// Coclass interface of the TCP setup component: ITcps with the IP property and the ITcpsEvents
	/// events. New on it creates TcpsClass.
	/// </summary>
	[ComImport, Guid("99CB93BA-A8A8-4E2A-8551-311E1130D998"), CoClass(typeof(TcpsClass))]
	public interface Tcps : ITcps
	{
		[DispId(1)]
		string IP { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }

		event ITcpsEvents_OnStatusEventHandler OnStatus;
		event ITcpsEvents_OnErrorEventHandler OnError;
		event ITcpsEvents_OnWriteEventHandler OnWrite;
		event ITcpsEvents_OnReadEventHandler OnRead;
		event ITcpsEvents_OnCmdEventHandler OnCmd;
	}
}
