using System.Runtime.InteropServices;

namespace SMDP_SVRLib
{
	/// <summary>
	/// The engine's source interface, found by this IID at its connection point.
	/// </summary>
	[Guid("12AEE31D-D9A4-447F-9090-482EC58B937B")]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
	[ComImport]
	public interface _IProtEngineEvents
	{
	}
}
