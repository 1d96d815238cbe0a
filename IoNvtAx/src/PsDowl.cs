using System;
using System.Runtime.InteropServices;

namespace IoNvtAx
{
	/// <summary>
	/// Coclass interface of the download component: IPsDowl with its connection properties and the
	/// IPsDowlEvents events. New on it creates PsDowlClass.
	/// </summary>
	[ComImport, Guid("D0DC33ED-AC42-42BF-B8E1-F8E7E4FB7AC5"), CoClass(typeof(PsDowlClass))]
	public interface PsDowl : IPsDowl
	{
		string IP { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		int Port { get; set; }
		int Tea { get; set; }
		string TeaKeys { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
		int Server { get; set; }
		int Nvt { get; set; }
		PsDowlModeT Mode { get; set; }

		event IPsDowlEvents_OnStatusEventHandler OnStatus;
		event IPsDowlEvents_OnReceiveEventHandler OnReceive;
		event IPsDowlEvents_OnAutoDetectEventHandler OnAutoDetect;
		event IPsDowlEvents_OnDisconnectEventHandler OnDisconnect;
		event IPsDowlEvents_OnErrorEventHandler OnError;
	}
}
