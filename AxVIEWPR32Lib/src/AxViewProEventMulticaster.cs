/*
 * Turns calls on the component's COM event interface into .NET event raises. Each _DViewProEvents
 * method copies its arguments into the matching _DViewProEvents_*Event object, or into a fresh
 * EventArgs when the event has no data. It then passes that object to the same-named RaiseOn
 * method of the AxViewPro given at construction, with that AxViewPro as the sender. That parent
 * reference is the only state, set once and used by every method. Nothing is read back after the
 * RaiseOn call, so a handler that changes the argument object's fields does not change what the
 * interface caller sees.
 */
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxVIEWPR32Lib
{
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so COM reaches
    /// this object only through the implemented _DViewProEvents interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxViewProEventMulticaster : VIEWPR32Lib._DViewProEvents
    {
        #region AxViewProEventMulticaster Private Data

        /// <summary>
        /// Receives every forwarded event and is also passed as its sender; it must be non-null,
        /// because each interface method dereferences it without a check.
        /// </summary>
        AxViewPro parent;

        #endregion

        #region AxViewProEventMulticaster Constructor

        /// <summary>
        /// Binds this instance to one AxViewPro; all events it receives go to that parent and no
        /// other.
        /// </summary>
        public AxViewProEventMulticaster(AxViewPro parent)
        {
            this.parent = parent;
        }

        #endregion

        #region _DViewProEvents Interface Implementation

        /// <summary>
        /// Every interface method is virtual, so a subclass can intercept an event before
        /// forwarding it or instead of forwarding it; here number and description go into the
        /// argument object unchanged.
        /// </summary>
        public virtual void Error(short number, string description)
        {
            _DViewProEvents_ErrorEvent e = new _DViewProEvents_ErrorEvent(number, description);
            parent.RaiseOnError(parent, e);
        }

        /// <summary>
        /// Same pattern as Error: build the dedicated argument object, then raise it on the parent;
        /// no event is filtered or reordered here.
        /// </summary>
        public virtual void NewParagraphLine(short lineNum, string lineText)
        {
            _DViewProEvents_NewParagraphLineEvent e = new _DViewProEvents_NewParagraphLineEvent(lineNum, lineText);
            parent.RaiseOnNewParagraphLine(parent, e);
        }

        public virtual void NewTableCellAfter(short row, short col, string cellText)
        {
            _DViewProEvents_NewTableCellAfterEvent e = new _DViewProEvents_NewTableCellAfterEvent(row, col, cellText);
            parent.RaiseOnNewTableCellAfter(parent, e);
        }

        public virtual void NewTableCell(short row, short col, string cellText)
        {
            _DViewProEvents_NewTableCellEvent e = new _DViewProEvents_NewTableCellEvent(row, col, cellText);
            parent.RaiseOnNewTableCell(parent, e);
        }

        public virtual void NewPolyPoint(short pointNum, int x, int y)
        {
            _DViewProEvents_NewPolyPointEvent e = new _DViewProEvents_NewPolyPointEvent(pointNum, x, y);
            parent.RaiseOnNewPolyPoint(parent, e);
        }

        /// <summary>
        /// Events with no data, such as this one, pass a new EventArgs instead of a dedicated
        /// argument type.
        /// </summary>
        public virtual void NewPrintJob()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnNewPrintJob(parent, e);
        }

        public virtual void NewPrintJobAfter()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnNewPrintJobAfter(parent, e);
        }

        public virtual void NewPrintPage(short pageNum)
        {
            _DViewProEvents_NewPrintPageEvent e = new _DViewProEvents_NewPrintPageEvent(pageNum);
            parent.RaiseOnNewPrintPage(parent, e);
        }

        public virtual void NewPrintPageAfter(short pageNum)
        {
            _DViewProEvents_NewPrintPageAfterEvent e = new _DViewProEvents_NewPrintPageAfterEvent(pageNum);
            parent.RaiseOnNewPrintPageAfter(parent, e);
        }

        /// <summary>
        /// eventType and flag pass through as raw shorts; this class does not interpret or
        /// range-check them.
        /// </summary>
        public virtual void MouseEvent(short eventType, short flag, int x, int y)
        {
            _DViewProEvents_MouseEventEvent e = new _DViewProEvents_MouseEventEvent(eventType, flag, x, y);
            parent.RaiseOnMouseEvent(parent, e);
        }

        public virtual void NewPageBefore(short pageNum)
        {
            _DViewProEvents_NewPageBeforeEvent e = new _DViewProEvents_NewPageBeforeEvent(pageNum);
            parent.RaiseOnNewPageBefore(parent, e);
        }

        public virtual void NewPageAfter(short pageNum)
        {
            _DViewProEvents_NewPageAfterEvent e = new _DViewProEvents_NewPageAfterEvent(pageNum);
            parent.RaiseOnNewPageAfter(parent, e);
        }

        /// <summary>
        /// All six values, including pageNumRTF, are passed positionally in parameter order, so the
        /// argument constructor's order must match this call.
        /// </summary>
        public virtual void NewLineRTF(short lineNum, string lineText, int lineWidth, int lineHeight, int y, short pageNumRTF)
        {
            _DViewProEvents_NewLineRTFEvent e = new _DViewProEvents_NewLineRTFEvent(lineNum, lineText, lineWidth, lineHeight, y, pageNumRTF);
            parent.RaiseOnNewLineRTF(parent, e);
        }

        /// <summary>
        /// Four consecutive int parameters are passed by position; swapping two of them would still
        /// compile but would mix up the cell coordinates that handlers see.
        /// </summary>
        public virtual void NewTableCellRTF(short row, short col, string cellText, int cellX, int cellY, int cellWidth, int cellHeight, short pageNumRTF)
        {
            _DViewProEvents_NewTableCellRTFEvent e = new _DViewProEvents_NewTableCellRTFEvent(row, col, cellText, cellX, cellY, cellWidth, cellHeight, pageNumRTF);
            parent.RaiseOnNewTableCellRTF(parent, e);
        }

        public virtual void ScriptMessage(int msgID, string msg)
        {
            _DViewProEvents_ScriptMessageEvent e = new _DViewProEvents_ScriptMessageEvent(msgID, msg);
            parent.RaiseOnScriptMessage(parent, e);
        }

        public virtual void ObjectPositionAfter(string name, int x, int y, int w, int h)
        {
            _DViewProEvents_ObjectPositionAfterEvent e = new _DViewProEvents_ObjectPositionAfterEvent(name, x, y, w, h);
            parent.RaiseOnObjectPositionAfter(parent, e);
        }

        public virtual void PrintAbort()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnPrintAbort(parent, e);
        }

        public virtual void PrintDialogAfter(string device, string info)
        {
            _DViewProEvents_PrintDialogAfterEvent e = new _DViewProEvents_PrintDialogAfterEvent(device, info);
            parent.RaiseOnPrintDialogAfter(parent, e);
        }

        /// <summary>
        /// NewObject and NewObjectAfter take identical parameters but build distinct argument
        /// types, so their handler delegates are not interchangeable.
        /// </summary>
        public virtual void NewObject(string name, short objectType, int x, int y, int w, int h, string data, string fmt)
        {
            _DViewProEvents_NewObjectEvent e = new _DViewProEvents_NewObjectEvent(name, objectType, x, y, w, h, data, fmt);
            parent.RaiseOnNewObject(parent, e);
        }

        public virtual void NewObjectAfter(string name, short objectType, int x, int y, int w, int h, string data, string fmt)
        {
            _DViewProEvents_NewObjectAfterEvent e = new _DViewProEvents_NewObjectAfterEvent(name, objectType, x, y, w, h, data, fmt);
            parent.RaiseOnNewObjectAfter(parent, e);
        }

        public virtual void UpdateDocument()
        {
            EventArgs e = new EventArgs();
            parent.RaiseOnUpdateDocument(parent, e);
        }

        public virtual void DragAndDropMouseUp(short flag, int x, int y)
        {
            _DViewProEvents_DragAndDropMouseUpEvent e = new _DViewProEvents_DragAndDropMouseUpEvent(flag, x, y);
            parent.RaiseOnDragAndDropMouseUp(parent, e);
        }

        /// <summary>
        /// fontName is forwarded as given; a null or empty name is not filtered here.
        /// </summary>
        public virtual void NewFont(string fontName)
        {
            _DViewProEvents_NewFontEvent e = new _DViewProEvents_NewFontEvent(fontName);
            parent.RaiseOnNewFont(parent, e);
        }

        #endregion
    }
}
