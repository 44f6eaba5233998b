/*
 * Two background modes. Opaque is 0, so it is the default value.
 */
namespace VIEWPR32Lib
{
	public enum enumBackgroundMode
	{
		Opaque = 0,
		TransparentBkMode = 1,
	}
}
