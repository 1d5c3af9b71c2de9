/*
 * Event sink handed to the COM connection point. m_dwCookie keeps the advise cookie and stays zero
 * until it is set.
 */
using System.Runtime.InteropServices;

namespace SMDP_SVRLib
{
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _IProtEngineEvents_SinkHelper : _IProtEngineEvents
	{
		public int m_dwCookie;

		internal _IProtEngineEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
		}
	}
}
