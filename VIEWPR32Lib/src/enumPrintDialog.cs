/*
 * Print dialog choices. PrintDlgBoth, 3, equals PrintDlgSetup | PrintDlgAbort numerically.
 */
namespace VIEWPR32Lib
{
	public enum enumPrintDialog
	{
		PrintDlgNone = 0,
		PrintDlgSetup = 1,
		PrintDlgAbort = 2,
		PrintDlgBoth = 3,
	}
}
