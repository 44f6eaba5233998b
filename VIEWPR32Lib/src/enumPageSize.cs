/*
 * Paper size codes start at 1, so default(enumPageSize), which is 0, names no member. Values run
 * from 1 to 14 and then from 20 to 47.
 */
namespace VIEWPR32Lib
{
	public enum enumPageSize
	{
		PaperLetter = 1,
		PaperLegal = 2,
		PaperExecutive = 3,
		PaperTabloid = 4,
		PaperLedger = 5,
		PaperStatement = 6,
		PaperFolio = 7,
		PaperA3 = 8,
		PaperA4 = 9,
		PaperA5 = 10,
		PaperB4 = 11,
		PaperB5 = 12,
		PaperQuarto = 13,
		PaperCustomSize = 14,
		/// <summary>
		/// The numbering jumps from 14 to 20 here. A cast of 15 through 19 gives a value with no
		/// name, and ToString prints it as a plain number.
		/// </summary>
		PaperCSheet = 20,
		PaperDSheet = 21,
		PaperESheet = 22,
		PaperLetterSmall = 23,
		PaperA4SmallSheet = 24,
		PaperSheet10by14 = 25,
		PaperSheet11by17 = 26,
		PaperNote = 27,
		PaperEnvelope9 = 28,
		PaperEnvelope10 = 29,
		PaperEnvelope11 = 30,
		PaperEnvelope12 = 31,
		PaperEnvelope14 = 32,
		PaperEnvelopeDL = 33,
		PaperEnvelopeC5 = 34,
		PaperEnvelopeC3 = 35,
		PaperEnvelopeC4 = 36,
		PaperEnvelopeC6 = 37,
		PaperEnvelopeC65 = 38,
		PaperEnvelopeB4 = 39,
		PaperEnvelopeB5 = 40,
		PaperEnvelopeB6 = 41,
		PaperEnvelopeItaly = 42,
		PaperEnvelopeMonarch = 43,
		PaperEnvelope634 = 44,
		PaperUSStdFanfold = 45,
		PaperGermanStdFanfold = 46,
		PaperGermanLegalFanfold = 47,
	}
}
