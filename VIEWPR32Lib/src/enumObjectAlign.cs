/*
 * Alignment codes 0 to 3. LeftAlign is 0, so it is the default value.
 */
namespace VIEWPR32Lib
{
	public enum enumObjectAlign
	{
		LeftAlign = 0,
		CenterAlign = 1,
		RightAlign = 2,
		JustifyAlign = 3,
	}
}
