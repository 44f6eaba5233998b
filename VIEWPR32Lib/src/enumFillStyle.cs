/*
 * Fill styles 0 to 7. Transparent is 0, so it is the default value.
 */
namespace VIEWPR32Lib
{
	public enum enumFillStyle
	{
		Transparent = 0,
		SolidFill = 1,
		BackwardDiagonal = 2,
		Cross = 3,
		DiagonalCross = 4,
		ForewardDiagonal = 5,
		HorizontalHatch = 6,
		VerticalHatch = 7,
	}
}
