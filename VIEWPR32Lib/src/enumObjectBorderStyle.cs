/*
 * Border choices: None is 0 and the default, SameAsPenStyle is 1.
 */
namespace VIEWPR32Lib
{
	public enum enumObjectBorderStyle
	{
		None = 0,
		SameAsPenStyle = 1,
	}
}
