/*
 * Declares static P/Invoke entry points into the native VxCAN.dll, so managed code calls each
 * export directly. Every declaration returns a UInt32, and any other results come back through ref
 * parameters or caller-allocated arrays.
 */
using System;
using System.Runtime.InteropServices;

namespace VxCAN_DotNET
{
	public class VxCAN_DotNET
	{
		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_ActiveEngine	();

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_CloseEngine	();

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_ShowEngine	();

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_HideEngine	();

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_ResetEngine	();

		/// <summary>
		/// The caller must allocate the three [In,Out] arrays beforehand. The marshaller copies
		/// their contents back after the call.
		/// </summary>
		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_TotalCANPort(
			ref Byte	TotalVxCANPort,
			[In,Out]  UInt32[] ModuleNameList,
			[In,Out]  UInt32[] ModuleIDList,
			[In,Out]  Byte[] LocalPortIDList);

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_OpenCAN(
			Byte	VxCANPort,
			Byte	BaudRate);

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_OpenCANEx(
			Byte	VxCANPort,
			Byte	BaudRate,
			UInt32	AccCode,
			UInt32	AccMask);

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_CloseCAN(
			Byte VxCANPort);

		/// <summary>
		/// Only a pointer to Data reaches the native code, not its length, so Len carries the byte
		/// count.
		/// </summary>
		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_Send(
			Byte	VxCANPort,
			UInt32	ID,
			Byte	Mode,
			Byte	RTR,
			Byte	Len,
			[In,Out]  Byte[]	Data);

		/// <summary>
		/// Each ref argument is written back after the call, and Data must be preallocated by the
		/// caller.
		/// </summary>
		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_Receive(
			Byte	VxCANPort,
			ref UInt32	ID,
			ref Byte	Mode,
			ref Byte	RTR,
			ref Byte	Len,
			[In,Out]  Byte[]	Data,
			ref UInt64	MsgTimeStamps);

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_RxMsgCount(
			Byte VxCANPort,
			ref UInt16 MsgCount);

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_ResetCAN(
			Byte VxCANPort);

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_CANStatus(
			Byte VxCANPort);

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_ClearRxBuffer(
			Byte VxCANPort);

		[DllImport("VxCAN.dll")]
		public static extern UInt32 VxCAN_ClearTxBuffer(
			Byte VxCANPort);
	}
}
