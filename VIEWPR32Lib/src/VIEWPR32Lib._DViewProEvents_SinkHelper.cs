/*
 * Receives the COM events of _DViewProEvents and forwards each one to a managed delegate. Each of
 * the 23 interface methods checks its own delegate field. When the field is set, the method calls
 * it with the arguments unchanged. When it is null, the event is dropped and the method returns
 * normally. The internal constructor sets m_dwCookie to 0 and leaves every delegate null, so a new
 * helper ignores all events until delegates are assigned. ClassInterface None exposes only
 * _DViewProEvents to COM, and FHidden hides the type in the type library.
 */
using System.Runtime.InteropServices;

namespace VIEWPR32Lib
{
	[ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed partial class _DViewProEvents_SinkHelper : _DViewProEvents
	{
		/// <summary>
		/// The null check lets events that have no subscriber pass without a
		/// NullReferenceException. An exception thrown by the delegate itself is not caught here
		/// and leaves this method.
		/// </summary>
		public void Error(short Number, string Description)
		{
			if (this.m_ErrorDelegate != null)
			{
				this.m_ErrorDelegate(Number, Description);
				return;
			}
		}

		/// <summary>
		/// The forwarding is positional: LineNum, then LineText, exactly as received.
		/// </summary>
		public void NewParagraphLine(short LineNum, string LineText)
		{
			if (this.m_NewParagraphLineDelegate != null)
			{
				this.m_NewParagraphLineDelegate(LineNum, LineText);
				return;
			}
		}

		public void NewTableCellAfter(short Row, short Col, string CellText)
		{
			if (this.m_NewTableCellAfterDelegate != null)
			{
				this.m_NewTableCellAfterDelegate(Row, Col, CellText);
				return;
			}
		}

		public void NewTableCell(short Row, short Col, string CellText)
		{
			if (this.m_NewTableCellDelegate != null)
			{
				this.m_NewTableCellDelegate(Row, Col, CellText);
				return;
			}
		}

		public void NewPolyPoint(short PointNum, int X, int Y)
		{
			if (this.m_NewPolyPointDelegate != null)
			{
				this.m_NewPolyPointDelegate(PointNum, X, Y);
				return;
			}
		}

		/// <summary>
		/// NewPrintJob is a parameterless event, so its delegate is told only that the event
		/// happened.
		/// </summary>
		public void NewPrintJob()
		{
			if (this.m_NewPrintJobDelegate != null)
			{
				this.m_NewPrintJobDelegate();
				return;
			}
		}

		public void NewPrintJobAfter()
		{
			if (this.m_NewPrintJobAfterDelegate != null)
			{
				this.m_NewPrintJobAfterDelegate();
				return;
			}
		}

		public void NewPrintPage(short PageNum)
		{
			if (this.m_NewPrintPageDelegate != null)
			{
				this.m_NewPrintPageDelegate(PageNum);
				return;
			}
		}

		public void NewPrintPageAfter(short PageNum)
		{
			if (this.m_NewPrintPageAfterDelegate != null)
			{
				this.m_NewPrintPageAfterDelegate(PageNum);
				return;
			}
		}

		public void MouseEvent(short EventType, short Flag, int X, int Y)
		{
			if (this.m_MouseEventDelegate != null)
			{
				this.m_MouseEventDelegate(EventType, Flag, X, Y);
				return;
			}
		}

		public void NewPageBefore(short PageNum)
		{
			if (this.m_NewPageBeforeDelegate != null)
			{
				this.m_NewPageBeforeDelegate(PageNum);
				return;
			}
		}

		public void NewPageAfter(short PageNum)
		{
			if (this.m_NewPageAfterDelegate != null)
			{
				this.m_NewPageAfterDelegate(PageNum);
				return;
			}
		}

		/// <summary>
		/// All six values are passed in declaration order: LineNum, LineText, LineWidth,
		/// LineHeight, Y, PageNumRTF. The delegate's parameters must follow the same order.
		/// </summary>
		public void NewLineRTF(short LineNum, string LineText, int LineWidth, int LineHeight, int Y, short PageNumRTF)
		{
			if (this.m_NewLineRTFDelegate != null)
			{
				this.m_NewLineRTFDelegate(LineNum, LineText, LineWidth, LineHeight, Y, PageNumRTF);
				return;
			}
		}

		/// <summary>
		/// Eight positional arguments. CellX, CellY, CellWidth and CellHeight sit between CellText
		/// and PageNumRTF.
		/// </summary>
		public void NewTableCellRTF(short Row, short Col, string CellText, int CellX, int CellY, int CellWidth, int CellHeight, short PageNumRTF)
		{
			if (this.m_NewTableCellRTFDelegate != null)
			{
				this.m_NewTableCellRTFDelegate(Row, Col, CellText, CellX, CellY, CellWidth, CellHeight, PageNumRTF);
				return;
			}
		}

		public void ScriptMessage(int MsgID, string Msg)
		{
			if (this.m_ScriptMessageDelegate != null)
			{
				this.m_ScriptMessageDelegate(MsgID, Msg);
				return;
			}
		}

		public void ObjectPositionAfter(string Name, int X, int Y, int w, int h)
		{
			if (this.m_ObjectPositionAfterDelegate != null)
			{
				this.m_ObjectPositionAfterDelegate(Name, X, Y, w, h);
				return;
			}
		}

		public void PrintAbort()
		{
			if (this.m_PrintAbortDelegate != null)
			{
				this.m_PrintAbortDelegate();
				return;
			}
		}

		public void PrintDialogAfter(string Device, string Info)
		{
			if (this.m_PrintDialogAfterDelegate != null)
			{
				this.m_PrintDialogAfterDelegate(Device, Info);
				return;
			}
		}

		/// <summary>
		/// NewObject and NewObjectAfter take the same arguments but call separate delegate fields.
		/// A handler set on one does not see calls to the other.
		/// </summary>
		public void NewObject(string Name, short ObjectType, int X, int Y, int w, int h, string Data, string Fmt)
		{
			if (this.m_NewObjectDelegate != null)
			{
				this.m_NewObjectDelegate(Name, ObjectType, X, Y, w, h, Data, Fmt);
				return;
			}
		}

		public void NewObjectAfter(string Name, short ObjectType, int X, int Y, int w, int h, string Data, string Fmt)
		{
			if (this.m_NewObjectAfterDelegate != null)
			{
				this.m_NewObjectAfterDelegate(Name, ObjectType, X, Y, w, h, Data, Fmt);
				return;
			}
		}

		public void UpdateDocument()
		{
			if (this.m_UpdateDocumentDelegate != null)
			{
				this.m_UpdateDocumentDelegate();
				return;
			}
		}

		public void DragAndDropMouseUp(short Flag, int X, int Y)
		{
			if (this.m_DragAndDropMouseUpDelegate != null)
			{
				this.m_DragAndDropMouseUpDelegate(Flag, X, Y);
				return;
			}
		}

		public void NewFont(string FontName)
		{
			if (this.m_NewFontDelegate != null)
			{
				this.m_NewFontDelegate(FontName);
				return;
			}
		}

		/// <summary>
		/// Internal, so only this assembly can create a sink. All 23 delegate fields are cleared
		/// explicitly, which is the same as their default null.
		/// </summary>
		internal _DViewProEvents_SinkHelper()
		{
			// The cookie starts at 0.
			this.m_dwCookie = 0;
			this.m_ErrorDelegate = null;
			this.m_NewParagraphLineDelegate = null;
			this.m_NewTableCellAfterDelegate = null;
			this.m_NewTableCellDelegate = null;
			this.m_NewPolyPointDelegate = null;
			this.m_NewPrintJobDelegate = null;
			this.m_NewPrintJobAfterDelegate = null;
			this.m_NewPrintPageDelegate = null;
			this.m_NewPrintPageAfterDelegate = null;
			this.m_MouseEventDelegate = null;
			this.m_NewPageBeforeDelegate = null;
			this.m_NewPageAfterDelegate = null;
			this.m_NewLineRTFDelegate = null;
			this.m_NewTableCellRTFDelegate = null;
			this.m_ScriptMessageDelegate = null;
			this.m_ObjectPositionAfterDelegate = null;
			this.m_PrintAbortDelegate = null;
			this.m_PrintDialogAfterDelegate = null;
			this.m_NewObjectDelegate = null;
			this.m_NewObjectAfterDelegate = null;
			this.m_UpdateDocumentDelegate = null;
			this.m_DragAndDropMouseUpDelegate = null;
			this.m_NewFontDelegate = null;
		}
	}
}
