/*
 * Declares the delegate types through which the event sink hands each _DViewProEvents event its
 * raw values: counts, coordinates and flags as short or int, and text marshaled from COM BSTRs.
 * Every parameter is marked [In], so nothing flows back to the control through a handler's
 * arguments. ComVisible(false) keeps the delegates out of what COM sees of the assembly. The
 * AxViewPro events use same-named types from AxVIEWPR32Lib, which take a sender and an event
 * object instead of these raw values.
 */
using System.Runtime.InteropServices;

namespace VIEWPR32Lib
{
	/// <summary>
	/// One delegate type per event of _DViewProEvents, with the event's own parameters. The sink
	/// helper keeps one of each and calls it when the control raises that event.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DViewProEvents_ErrorEventHandler([In] short Number, [MarshalAs(UnmanagedType.BStr), In] string Description);

	/// <summary>
	/// Text-bearing events pass a line or cell position together with its text.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DViewProEvents_NewParagraphLineEventHandler([In] short LineNum, [MarshalAs(UnmanagedType.BStr), In] string LineText);

	/// <summary>
	/// NewTableCellAfter and NewTableCell share one parameter list, Row, Col and CellText, so a
	/// handler written for one fits the other's values.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DViewProEvents_NewTableCellAfterEventHandler([In] short Row, [In] short Col, [MarshalAs(UnmanagedType.BStr), In] string CellText);

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewTableCellEventHandler([In] short Row, [In] short Col, [MarshalAs(UnmanagedType.BStr), In] string CellText);

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewPolyPointEventHandler([In] short PointNum, [In] int X, [In] int Y);

	/// <summary>
	/// NewPrintJob, NewPrintJobAfter, PrintAbort and UpdateDocument take no arguments; AxViewPro
	/// exposes these four as plain EventHandler events.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DViewProEvents_NewPrintJobEventHandler();

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewPrintJobAfterEventHandler();

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewPrintPageEventHandler([In] short PageNum);

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewPrintPageAfterEventHandler([In] short PageNum);

	[ComVisible(false)]
	public delegate void _DViewProEvents_MouseEventEventHandler([In] short EventType, [In] short Flag, [In] int X, [In] int Y);

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewPageBeforeEventHandler([In] short PageNum);

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewPageAfterEventHandler([In] short PageNum);

	/// <summary>
	/// The RTF variants add layout data to the line or cell: sizes, positions and the page number
	/// the text fell on.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DViewProEvents_NewLineRTFEventHandler([In] short LineNum, [MarshalAs(UnmanagedType.BStr), In] string LineText, [In] int LineWidth, [In] int LineHeight, [In] int Y, [In] short PageNumRTF);

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewTableCellRTFEventHandler([In] short Row, [In] short Col, [MarshalAs(UnmanagedType.BStr), In] string CellText, [In] int CellX, [In] int CellY, [In] int CellWidth, [In] int CellHeight, [In] short PageNumRTF);

	[ComVisible(false)]
	public delegate void _DViewProEvents_ScriptMessageEventHandler([In] int MsgID, [MarshalAs(UnmanagedType.BStr), In] string Msg);

	[ComVisible(false)]
	public delegate void _DViewProEvents_ObjectPositionAfterEventHandler([MarshalAs(UnmanagedType.BStr), In] string Name, [In] int X, [In] int Y, [In] int w, [In] int h);

	[ComVisible(false)]
	public delegate void _DViewProEvents_PrintAbortEventHandler();

	[ComVisible(false)]
	public delegate void _DViewProEvents_PrintDialogAfterEventHandler([MarshalAs(UnmanagedType.BStr), In] string Device, [MarshalAs(UnmanagedType.BStr), In] string Info);

	/// <summary>
	/// NewObject and NewObjectAfter carry the same eight values: name, type, bounds, data and
	/// format.
	/// </summary>
	[ComVisible(false)]
	public delegate void _DViewProEvents_NewObjectEventHandler([MarshalAs(UnmanagedType.BStr), In] string Name, [In] short ObjectType, [In] int X, [In] int Y, [In] int w, [In] int h, [MarshalAs(UnmanagedType.BStr), In] string Data, [MarshalAs(UnmanagedType.BStr), In] string Fmt);

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewObjectAfterEventHandler([MarshalAs(UnmanagedType.BStr), In] string Name, [In] short ObjectType, [In] int X, [In] int Y, [In] int w, [In] int h, [MarshalAs(UnmanagedType.BStr), In] string Data, [MarshalAs(UnmanagedType.BStr), In] string Fmt);

	[ComVisible(false)]
	public delegate void _DViewProEvents_UpdateDocumentEventHandler();

	[ComVisible(false)]
	public delegate void _DViewProEvents_DragAndDropMouseUpEventHandler([In] short Flag, [In] int X, [In] int Y);

	[ComVisible(false)]
	public delegate void _DViewProEvents_NewFontEventHandler([MarshalAs(UnmanagedType.BStr), In] string FontName);
}
