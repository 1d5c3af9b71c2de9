/*
 * Runtime-callable wrapper for the COM class identified by this Guid. Creating it with new
 * activates the native object, and every extern member forwards to it through COM. It implements
 * IProtEngine together with the event interface, so callers can use its members or subscribe to
 * its events.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SMDP_SVRLib
{
	/// <summary>
	/// The trailing double null ends the list of event source names. The runtime maps subscriptions
	/// on _IProtEngineEvents_Event to COM connection points.
	/// </summary>
	[ComSourceInterfaces("SMDP_SVRLib._IProtEngineEvents\0\0")]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("BB03DE88-4CAC-4347-A235-77504F8C04EC")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class ProtEngineClass : IProtEngine, ProtEngine, _IProtEngineEvents_Event
	{
		[DispId(1)]
		public virtual extern byte ComPortNo
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(2)]
		public virtual extern long Baud
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(3)]
		public virtual extern PROTOCOL_SEL Protocol
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		public virtual extern void Open();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(9)]
		public virtual extern void Close();

		/// <summary>
		/// Same signature and marshalling as IProtEngine.DoTransaction.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(10)]
		public virtual extern void DoTransaction([In] byte Addr, [In] SMDP_CMD CmdCode, [In] [MarshalAs(UnmanagedType.Struct)] ref object Msg, [MarshalAs(UnmanagedType.BStr)] out string Response, out bool RSPFflag);
	}
}
