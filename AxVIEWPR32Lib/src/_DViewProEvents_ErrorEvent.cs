/*
 * Carries an error's number and description as plain public fields; the class does not derive from
 * EventArgs and does no validation.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_ErrorEvent Class

    public class _DViewProEvents_ErrorEvent
    {
        public short number;
        public string description;

        public _DViewProEvents_ErrorEvent(short number, string description)
        {
            this.number = number;
            this.description = description;
        }
    }

    #endregion
}
