/*
 * Page orientation. Portrait is 0 and thus the default, Landscape is 1.
 */
namespace VIEWPR32Lib
{
	public enum enumOrientation
	{
		Portrait = 0,
		Landscape = 1,
	}
}
