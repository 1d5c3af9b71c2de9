// Stand-in for the SMDP_SVR protocol engine, a Windows COM server, built in its place where there
// is no COM. It holds the line settings and Open/Close; no line is wired to it, so every
// transaction answers as the engine does when no unit replies.
using System.Runtime.InteropServices;

namespace SMDP_SVRLib
{
	public class ProtEngineClass : IProtEngine, ProtEngine, _IProtEngineEvents_Event
	{
		public virtual byte ComPortNo { get; set; }

		public virtual long Baud { get; set; }

		public virtual PROTOCOL_SEL Protocol { get; set; } = PROTOCOL_SEL.PROTO_NONE;

		public virtual void Open()
		{
		}

		public virtual void Close()
		{
		}

		public virtual void DoTransaction(byte Addr, SMDP_CMD CmdCode, ref object Msg, out string Response, out bool RSPFflag)
		{
			throw new COMException("Timeout waiting for slave to respond.");
		}
	}
}
