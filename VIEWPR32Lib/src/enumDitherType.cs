/*
 * Dither choices 0 to 6. DitherTypeDefault is 0, so default(enumDitherType) returns it.
 */
namespace VIEWPR32Lib
{
	public enum enumDitherType
	{
		DitherTypeDefault = 0,
		DitherTypeNone = 1,
		DitherTypeCoarse = 2,
		DitherTypeFine = 3,
		DitherTypeLineArt = 4,
		DitherTypeErrorDiffusion = 5,
		DitherTypeGrayScale = 6,
	}
}
