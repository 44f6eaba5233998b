/*
 * Holds the state of one _DViewProEvents sink: the cookie of its connection point and one delegate
 * field for each event delegate type declared alongside. Every delegate field is null until a
 * handler is stored in it.
 */
namespace VIEWPR32Lib
{
	public sealed partial class _DViewProEvents_SinkHelper
	{
		/// <summary>
		/// The connection-point cookie of this sink, and the delegate each event handler calls.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// Each field's type is the delegate of the event that it names, so the raw event values
		/// pass to it unchanged.
		/// </summary>
		public _DViewProEvents_ErrorEventHandler m_ErrorDelegate;
		public _DViewProEvents_NewParagraphLineEventHandler m_NewParagraphLineDelegate;
		public _DViewProEvents_NewTableCellAfterEventHandler m_NewTableCellAfterDelegate;
		public _DViewProEvents_NewTableCellEventHandler m_NewTableCellDelegate;
		public _DViewProEvents_NewPolyPointEventHandler m_NewPolyPointDelegate;
		/// <summary>
		/// The no-argument events (NewPrintJob, NewPrintJobAfter, PrintAbort and UpdateDocument)
		/// use parameterless delegate types.
		/// </summary>
		public _DViewProEvents_NewPrintJobEventHandler m_NewPrintJobDelegate;
		public _DViewProEvents_NewPrintJobAfterEventHandler m_NewPrintJobAfterDelegate;
		public _DViewProEvents_NewPrintPageEventHandler m_NewPrintPageDelegate;
		public _DViewProEvents_NewPrintPageAfterEventHandler m_NewPrintPageAfterDelegate;
		public _DViewProEvents_MouseEventEventHandler m_MouseEventDelegate;
		public _DViewProEvents_NewPageBeforeEventHandler m_NewPageBeforeDelegate;
		public _DViewProEvents_NewPageAfterEventHandler m_NewPageAfterDelegate;
		public _DViewProEvents_NewLineRTFEventHandler m_NewLineRTFDelegate;
		public _DViewProEvents_NewTableCellRTFEventHandler m_NewTableCellRTFDelegate;
		public _DViewProEvents_ScriptMessageEventHandler m_ScriptMessageDelegate;
		public _DViewProEvents_ObjectPositionAfterEventHandler m_ObjectPositionAfterDelegate;
		public _DViewProEvents_PrintAbortEventHandler m_PrintAbortDelegate;
		public _DViewProEvents_PrintDialogAfterEventHandler m_PrintDialogAfterDelegate;
		public _DViewProEvents_NewObjectEventHandler m_NewObjectDelegate;
		public _DViewProEvents_NewObjectAfterEventHandler m_NewObjectAfterDelegate;
		public _DViewProEvents_UpdateDocumentEventHandler m_UpdateDocumentDelegate;
		public _DViewProEvents_DragAndDropMouseUpEventHandler m_DragAndDropMouseUpDelegate;
		public _DViewProEvents_NewFontEventHandler m_NewFontDelegate;
	}
}
