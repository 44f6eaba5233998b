/*
 * Four action codes, 0 to 3. Preview is 0 implicitly.
 */
namespace VIEWPR32Lib
{
	public enum enumAction
	{
		Preview,
		Print = 1,
		ChoosePrinterAndPrint = 2,
		DrawGrid = 3,
	}
}
