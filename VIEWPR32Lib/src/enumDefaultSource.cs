/*
 * Paper source choices numbered consecutively from 0 to 13. Any int outside that range casts to an
 * unnamed value.
 */
namespace VIEWPR32Lib
{
	public enum enumDefaultSource
	{
		DefaultSourceDefault = 0,
		DefaultSourceOnlyOne = 1,
		DefaultSourceLower = 2,
		DefaultSourceMiddle = 3,
		DefaultSourceManual = 4,
		DefaultSourceEnvelope = 5,
		DefaultSourceEnvManual = 6,
		DefaultSourceAuto = 7,
		DefaultSourceTractor = 8,
		DefaultSourceSmallFmt = 9,
		DefaultSourceLargeFmt = 10,
		DefaultSourceLargeCapacity = 11,
		DefaultSourceCassette = 12,
		DefaultSourceFormSource = 13,
	}
}
