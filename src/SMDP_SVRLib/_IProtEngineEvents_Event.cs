/*
 * Links the engine's source interface to the provider class that supplies its events.
 */
using System.Runtime.InteropServices;

namespace SMDP_SVRLib
{
	[ComEventInterface(typeof(_IProtEngineEvents), typeof(_IProtEngineEvents_EventProvider))]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ComVisible(false)]
	public interface _IProtEngineEvents_Event
	{
	}
}
