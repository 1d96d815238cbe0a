using System;
using System.Runtime.InteropServices;

namespace IoNvtAx
{
	/// <summary>
	/// Coclass interface of the I/O component: IIoNvt with its connection properties and the
	/// IIoNvtEvents events. New on it creates IoNvtClass.
	/// </summary>
	[ComImport, Guid("B7312FE8-AC95-4CDD-8C45-FEF311719D8D"), CoClass(typeof(IoNvtClass))]
	public interface IoNvt : IIoNvt
	{
		string IP { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		int Port { get; set; }
		int Nvt { get; set; }
		int Tea { get; set; }
		string TeaKeys { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		IoNvtInCountT InCount { get; set; }

		event IIoNvtEvents_OnStatusEventHandler OnStatus;
		event IIoNvtEvents_OnErrorEventHandler OnError;
		event IIoNvtEvents_OnBinaryEventEventHandler OnBinaryEvent;
		event IIoNvtEvents_OnReceiveEventHandler OnReceive;
		event IIoNvtEvents_OnSerialEventHandler OnSerial;
	}
}
