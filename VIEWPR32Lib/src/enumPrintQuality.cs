/*
 * Quality levels. PrtQDefault is 0, and the others are negative, from Draft at -1 down to High at
 * -4.
 */
namespace VIEWPR32Lib
{
	public enum enumPrintQuality
	{
		PrtQDefault = 0,
		PrtQDraft = -1,
		PrtQLow = -2,
		PrtQMedium = -3,
		PrtQHigh = -4,
	}
}
