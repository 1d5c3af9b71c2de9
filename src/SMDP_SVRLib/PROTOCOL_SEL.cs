/*
 * Values carried by IProtEngine.Protocol; -1 means no protocol selected.
 */
namespace SMDP_SVRLib
{
	public enum PROTOCOL_SEL
	{
		PROTO_NONE = -1,
		PROT0_SMDP = 0,
		PROT1_VELNETO = 1
	}
}
