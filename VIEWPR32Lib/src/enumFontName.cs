namespace VIEWPR32Lib
{
	/// <summary>
	/// FontNone is zero, so an unset field selects no named font.
	/// </summary>
	public enum enumFontName
	{
		FontNone = 0,
		FontArial = 1,
		FontCourier = 2,
		FontCourierNew = 3,
		FontFixedsys = 4,
		FontMarlett = 5,
		FontModern = 6,
		FontMSSansSerif = 7,
		FontMSSerif = 8,
		FontSmallFonts = 9,
		FontSymbol = 10,
		FontSystem = 11,
		FontTerminal = 12,
		FontTimesNewRoman = 13,
		FontWingdings = 14,
		// The font named by the last SetCustomFontName call.
		FontCustom = 15,
	}
}
