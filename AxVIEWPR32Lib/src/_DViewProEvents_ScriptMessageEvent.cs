/*
 * Holds the message ID and text of one ScriptMessage call; msgID is an int, while the line and
 * page numbers in the other argument types are shorts.
 */
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    #region _DViewProEvents_ScriptMessageEvent Class

    public class _DViewProEvents_ScriptMessageEvent
    {
        public int msgID;
        public string msg;

        public _DViewProEvents_ScriptMessageEvent(int msgID, string msg)
        {
            this.msgID = msgID;
            this.msg = msg;
        }
    }

    #endregion
}
