using System.Runtime.InteropServices;

namespace SMDP_SVRLib
{
	/// <summary>
	/// The coclass interface: New ProtEngine creates a ProtEngineClass.
	/// </summary>
	[Guid("3DFACFA8-95F2-4441-9540-E8DB29B6A519")]
	[CoClass(typeof(ProtEngineClass))]
	[ComImport]
	public interface ProtEngine : IProtEngine, _IProtEngineEvents_Event
	{
	}
}
