/*
 * Pen styles 0 to 6. Solid is 0 and the default, and NullPen is 6.
 */
namespace VIEWPR32Lib
{
	public enum enumPenStyle
	{
		Solid = 0,
		Dash = 1,
		Dot = 2,
		DashDot = 3,
		DashDotDot = 4,
		InsideFrame = 5,
		NullPen = 6,
	}
}
