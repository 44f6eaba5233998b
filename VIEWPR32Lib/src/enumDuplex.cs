/*
 * Duplex modes start at 1, so default(enumDuplex), which is 0, names no member.
 */
namespace VIEWPR32Lib
{
	public enum enumDuplex
	{
		DuplexSimplex = 1,
		DuplexHorz = 2,
		DuplexVert = 3,
	}
}
