/*
 * Declares a dual COM interface whose members are implemented by a native COM object. Each call is
 * marshalled through COM, so the DispId values must match the type library. The properties select
 * the port, baud rate and protocol. DoTransaction sends one command to a byte address and returns
 * the reply.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace SMDP_SVRLib
{
	[Guid("3DFACFA8-95F2-4441-9540-E8DB29B6A519")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
	public interface IProtEngine
	{
		[DispId(1)]
		byte ComPortNo
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(2)]
		long Baud
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[DispId(3)]
		PROTOCOL_SEL Protocol
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		void Open();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(9)]
		void Close();

		/// <summary>
		/// Msg crosses COM as a VARIANT passed by reference, so the callee may replace it. Response
		/// arrives as a BSTR converted to string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(10)]
		void DoTransaction([In] byte Addr, [In] SMDP_CMD CmdCode, [In] [MarshalAs(UnmanagedType.Struct)] ref object Msg, [MarshalAs(UnmanagedType.BStr)] out string Response, out bool RSPFflag);
	}
}
