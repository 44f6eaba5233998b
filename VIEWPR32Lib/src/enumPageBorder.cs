/*
 * Page border placements 0 to 4. NonePageBorder is 0, so it is the default value.
 */
namespace VIEWPR32Lib
{
	public enum enumPageBorder
	{
		NonePageBorder = 0,
		Box = 1,
		Bottom = 2,
		Top = 3,
		TopAndBottom = 4,
	}
}
