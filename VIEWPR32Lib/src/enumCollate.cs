/*
 * Collation choices. CollateDefault is 0, so it is the default value.
 */
namespace VIEWPR32Lib
{
	public enum enumCollate
	{
		CollateDefault = 0,
		CollateTrue = 1,
		CollateFalse = 2,
	}
}
